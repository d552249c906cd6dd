' Entry point: it keeps the parts of the first command-line argument in the m_ fields only when
' its extension is XLS in any case, refuses to start if another process with this name is running,
' records the executable's folder in StartupDirectory and shows FormMain modally.
Option Strict Off
Option Explicit On 

Module stdMain

    Public StartupDirectory As String
    Public Const TEMPFILE = "sheetlist_temp.txt"

    Public m_fullPath As String = ""
    Public m_dirName As String = ""
    Public m_fileName As String = ""
    Public m_extName As String = ""

    <System.STAThread()> Public Sub main()

        Dim exePath As String
        Dim args() As String

        Dim dirName As String
        Dim fileName As String
        Dim extName As String
        Dim fullPath As String

        args = System.Environment.GetCommandLineArgs

        If args.Length > 1 Then
            fullPath = args(1)
            SeparateFromFullPath(fullPath, dirName, fileName, extName)
            If UCase(extName) = "XLS" Then
                m_fullPath = fullPath
                m_dirName = dirName
                m_fileName = fileName
                m_extName = extName
            End If
        End If
        Dim myProcess As String
        Dim myProcesses() As System.Diagnostics.Process

        myProcess = System.Diagnostics.Process.GetCurrentProcess.ProcessName
        myProcesses = System.Diagnostics.Process.GetProcessesByName(myProcess)

        ' UBound above 0 means at least two processes, this one included.
        If UBound(myProcesses) > 0 Then
            MessageBox.Show("2重起動はできません。", "起動時エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Toolsへの登録のための情報取得
        exePath = System.Reflection.Assembly.GetExecutingAssembly.Location
        SeparateFromFullPath(exePath, dirName, fileName, extName)
        ' The folder has no trailing backslash.
        StartupDirectory = dirName

        Dim fm As FormMain
        fm = New FormMain()
        ' ShowDialog blocks until the form closes, after which main returns.
        fm.ShowDialog()

    End Sub
End Module
