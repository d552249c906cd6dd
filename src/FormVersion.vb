' Designer-built form that initializes its controls and closes itself when Button1 is clicked.
Option Strict Off
Option Explicit On
Public Class FormVersion

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Me.Close()
	End Sub
	
End Class
