''' <summary>
''' Pins the behaviour of the shared parsing helpers. Parts collects SeparateFromFullPath's ByRef
''' outputs, and Fields casts GetParmListFromTextData's result to strings. Paths split into a folder
''' with no trailing backslash, a name, and an extension taken after the name's last dot, so
''' "C:\v1.0" stays whole. Fields split only on commas outside quotes: leading spaces are dropped,
''' trailing spaces are kept, a trailing comma adds no field, and doubled quotes survive. PackData
''' quotes values holding a comma or CRLF, and myQtrim strips one enclosing pair.
''' </summary>
Public Class stdFunctionTests

    Private Function Parts(ByVal fullpath As String) As String()
        Dim dirname As String = Nothing, fname As String = Nothing, extname As String = Nothing
        SeparateFromFullPath(fullpath, dirname, fname, extname)
        Return {dirname, fname, extname}
    End Function

    Private Function Fields(ByVal buf As String) As String()
        Return GetParmListFromTextData(buf).Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub SeparateFromFullPath_SplitsFolderNameAndExtension()
        Assert.Equal({"C:\dir", "book", "xls"}, Parts("C:\dir\book.xls"))
        Assert.Equal({"C:\v1.0", "book", "xls"}, Parts("C:\v1.0\book.xls"))
        Assert.Equal({"C:", "book", "xls"}, Parts("C:book.xls"))
        Assert.Equal({"", "book", "xls"}, Parts("\book.xls"))
        Assert.Equal({"C:\dir", "book", ""}, Parts("C:\dir\book"))
        Assert.Equal({"C:", "", ""}, Parts("C:"))
    End Sub

    <Fact>
    Public Sub GetParmListFromTextData_SplitsOnCommasOutsideQuotes()
        Assert.Equal({"a ", "", "b"}, Fields("  a ,, b"))
        Assert.Equal({"x,y", "z"}, Fields("""x,y"",z"))
        Assert.Equal({"a", "b"}, Fields("a,b,"))
        Assert.Equal({"a""""b,c", "d"}, Fields("""a""""b,c"",d"))
        Assert.Empty(Fields(""))
    End Sub

    <Fact>
    Public Sub PackData_QuotesWhatWouldSplitAField()
        Assert.Equal("""a,b""", PackData("a,b"))
        Assert.Equal("""a" & vbCrLf & "b""", PackData("a" & vbCrLf & "b"))
        Assert.Equal("abc", PackData("abc"))
        Assert.Single(Fields(PackData("x"",y")))
    End Sub

    <Fact>
    Public Sub myQtrim_RemovesOnePairOfEnclosingQuotes()
        Assert.Equal("a""b", myQtrim("""a""b"""))
        Assert.Equal("""a", myQtrim("""a"))
        Assert.Equal("""", myQtrim(""""))
    End Sub

End Class
