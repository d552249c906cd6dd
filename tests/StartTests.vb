''' <summary>
''' Starts SheetList as the README does, through the launcher beside it, and works its windows on the
''' test's X display with xwininfo and xdotool.
''' </summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' This is the test output folder, holding the SheetList launcher, SheetList.exe and
    ''' sheets.xls.
    ''' </summary>
    Private ReadOnly dir As String = AppDomain.CurrentDomain.BaseDirectory
    Private ReadOnly started As New Collections.Generic.List(Of Process)

    Private Function Launch(ByVal ParamArray args() As String) As Process
        ' The exe path goes first, and every argument is wrapped in double quotes and joined with
        ' spaces, e.g. Launch("a b") passes "<dir>/SheetList.exe" "a b".
        Dim p = Process.Start(Path.Combine(dir, "SheetList"), String.Join(" ", {Path.Combine(dir, "SheetList.exe")}.Concat(args).Select(Function(a) """" & a & """")))
        ' Each launched process is recorded so Dispose can kill whatever a failing test leaves
        ' running.
        started.Add(p)
        Return p
    End Function

    Private Function Start(ByVal ParamArray args() As String) As Process
        Start = Launch(args)
        ' A window named 閉じる appearing shows the main form is up.
        Assert.NotNull(WaitFor("閉じる"))
    End Function

    ''' <summary>The screen position of the first window with this caption, once it shows.</summary>
    Private Function WaitFor(ByVal caption As String, Optional ByVal seconds As Integer = 20) As Point?
        Dim giveUp = Now.AddSeconds(seconds)
        Do
            Dim info As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
            ' xwininfo -root -tree prints one line per window with its name in quotes followed by
            ' a colon; the first matching line wins.
            Dim line = Process.Start(info).StandardOutput.ReadToEnd().Split(vbLf).FirstOrDefault(Function(l) l.Contains("""" & caption & """:"))
            If line IsNot Nothing Then
                ' Each line ends with the absolute position, so anchoring at the end takes it,
                ' e.g. "75x23+10+20  +130+220" gives (130, 220).
                Dim at = Text.RegularExpressions.Regex.Match(line, "\+(-?\d+)\+(-?\d+)\s*$").Groups
                Return New Point(CInt(at(1).Value), CInt(at(2).Value))
            End If
            ' Polling every 200 ms, it returns Nothing once the time is up, so callers can assert
            ' that a window never came.
            If Now > giveUp Then Return Nothing
            Threading.Thread.Sleep(200)
        Loop
    End Function

    Private Sub Click(ByVal caption As String)
        Dim at = WaitFor(caption).Value
        ' The click lands 5 px inside the window's top-left corner.
        Process.Start("xdotool", $"mousemove {at.X + 5} {at.Y + 5} click 1").WaitForExit()
    End Sub

    <Fact>
    Public Sub Start_OpensOnAnXlsArgumentInAnyCase_IgnoresOthers_AndEndsWithTheWindow()
        ' The upper-case copy checks that the .xls extension is matched in any case.
        Dim book = Path.Combine(Path.GetTempPath(), "BOOK.XLS")
        File.Copy(Path.Combine(dir, "sheets.xls"), book, True)
        Dim p = Start(book)
        Click("作成")
        ' No OK box within 3 seconds means the book opened without error.
        Assert.Null(WaitFor("OK", 3))
        Click("閉じる")
        Assert.True(p.WaitForExit(10000))

        ' A non-.xls argument is ignored, so 作成 should raise a message box with an OK button.
        Start("book.txt")
        Click("作成")
        Assert.NotNull(WaitFor("OK"))
    End Sub

    <Fact>
    Public Sub SecondStart_ShowsItsMessageAndEnds()
        Dim first = Start()
        ' Launch skips the wait for 閉じる, because this second instance should show 起動時エラー and end
        ' instead of opening a window.
        Dim second = Launch()
        Assert.NotNull(WaitFor("起動時エラー"))
        Click("OK")
        Assert.True(second.WaitForExit(10000))
        Assert.False(first.HasExited)
    End Sub

    <Fact>
    Public Sub Create_WithABookThatCannotBeOpened_ShowsAMessage_AndTheWindowStaysUsable()
        ' Opening the missing file throws inside Button2, whose handler shows the message, so 閉じる
        ' must still work after OK.
        Dim p = Start(Path.Combine(dir, "missing.xls"))
        Click("作成")
        Click("OK")
        Click("閉じる")
        Assert.True(p.WaitForExit(10000))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only processes still running are killed, and each is waited on so none outlive the test.
        For Each p In started.Where(Function(s) Not s.HasExited)
            p.Kill()
            p.WaitForExit()
        Next
    End Sub

End Class
