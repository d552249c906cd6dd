Option Strict Off
Option Explicit On
Public Class FormMain

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

	Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		TextBox1.Text = m_fullPath
	End Sub

	''' <summary>
	''' 参照: the chosen book is split into the m_ fields as main does for its argument.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
			m_fullPath = OpenFileDialog1.FileName
			SeparateFromFullPath(m_fullPath, m_dirName, m_fileName, m_extName)
			TextBox1.Text = m_fullPath
		End If
	End Sub

	''' <summary>
	''' 作成: lists the sheets of the book in the text box, in the book's order, through Excel. The
	''' book is closed without saving and Excel quit, also when something fails.
	''' </summary>
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		Dim xlApp As Object = Nothing
		Dim xlBook As Object = Nothing
		Dim xlSheet As Object

		If TextBox1.Text = "" Then
			MessageBox.Show("Excelファイルを指定してください。", "SheetList", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If
		ListBox1.Items.Clear()
		Try
			xlApp = CreateObject("Excel.Application")
			xlBook = xlApp.Workbooks.Open(TextBox1.Text)
			For Each xlSheet In xlBook.Worksheets
				ListBox1.Items.Add(xlSheet.Name)
			Next
		Catch ex As Exception
			MessageBox.Show(ex.Message, "SheetList", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Finally
			If Not xlBook Is Nothing Then xlBook.Close(False)
			If Not xlApp Is Nothing Then xlApp.Quit()
		End Try
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		Dim fv As New FormVersion
		fv.ShowDialog()
	End Sub

	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		Me.Close()
	End Sub

End Class
