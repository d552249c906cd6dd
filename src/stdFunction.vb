' Helpers that split a Windows path into drive or folder, name and extension, and that read and
' write comma-separated text whose fields may be wrapped in double quotes. GetParmListFromTextData
' finds commas outside quotes and passes each field through myTrim, which drops leading blanks and
' calls myQtrim to remove one pair of enclosing quotes. PackData goes the other way. No state is
' shared between the routines.
Option Strict Off
Option Explicit On 
Module stdFunction

    ''' <summary>
    ''' Results come back through the ByRef arguments, each cleared first. The extension is cut off,
    ''' then the rest is split at its last backslash, so neither the dot nor the trailing backslash
    ''' is kept. Example: "C:\dir\file.xls" has its dot at 12, giving extname "xls"; the backslash
    ''' at 7 then gives fname "file" and dirname "C:\dir".
    ''' </summary>
    Public Sub SeparateFromFullPath(ByVal fullpath As String, ByRef dirname As String, ByRef fname As String, ByRef extname As String)
        '-------------------------------------------------------------------------------
        'ＨＮ：        SeparateFromFullPath
        '-------------------------------------------------------------------------------
        Dim untilFilename As Integer
        Dim lp As Integer
        Dim fullpathLength As Integer

        fullpathLength = Microsoft.VisualBasic.Len(fullpath)

        dirname = ""
        fname = ""
        extname = ""

        untilFilename = 0
        ' The extension is whatever follows the last dot of the file name; a dot in a folder does not count.
        For lp = fullpathLength To 1 Step -1
            If Microsoft.VisualBasic.Mid(fullpath, lp, 1) = "." Then
                untilFilename = lp
                Exit For
            ElseIf Microsoft.VisualBasic.Mid(fullpath, lp, 1) = "\" Then
                Exit For
            End If
        Next lp
        ' A trailing dot leaves extname empty but is still stripped, so "a." yields fname "a".
        If untilFilename <> 0 Then
            If untilFilename <> fullpathLength Then
                extname = Microsoft.VisualBasic.Mid(fullpath, untilFilename + 1, fullpathLength - untilFilename)
            End If
            fullpathLength = untilFilename - 1
            fullpath = Microsoft.VisualBasic.Mid(fullpath, 1, fullpathLength)
        End If

        untilFilename = 0
        For lp = fullpathLength To 1 Step -1
            If Microsoft.VisualBasic.Mid(fullpath, lp, 1) = "\" Then
                untilFilename = lp
                Exit For
            End If
        Next lp

        ' With no backslash, a colon as second character marks a drive: "C:file" gives dirname
        ' "C:" and fname "file", and "C:" alone gives an empty name.
        If untilFilename = 0 Then
            If fullpathLength > 2 Then
                If Microsoft.VisualBasic.Mid(fullpath, 2, 1) = ":" Then
                    dirname = Microsoft.VisualBasic.Mid(fullpath, 1, 2)
                    fname = Microsoft.VisualBasic.Mid(fullpath, 3)
                Else
                    dirname = ""
                    fname = fullpath
                End If
            ElseIf fullpathLength > 1 Then
                If Microsoft.VisualBasic.Mid(fullpath, 2, 1) = ":" Then
                    dirname = Microsoft.VisualBasic.Mid(fullpath, 1, 2)
                    fname = ""
                Else
                    dirname = ""
                    fname = fullpath
                End If
            Else
                dirname = ""
                fname = fullpath
            End If
        Else
            If untilFilename <> fullpathLength Then
                fname = Microsoft.VisualBasic.Mid(fullpath, untilFilename + 1, fullpathLength - untilFilename)
            Else
                fname = ""
            End If
            ' A leading backslash, as in "\file", leaves dirname empty.
            If untilFilename = 1 Then
                dirname = ""
            Else
                dirname = Microsoft.VisualBasic.Mid(fullpath, 1, untilFilename - 1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only a value of two or more characters with a quote at both ends loses them; doubled quotes
    ''' inside are not undone.
    ''' </summary>
    Public Function myQtrim(ByVal s As Object) As String
        Dim MaxLength As Integer
        MaxLength = Microsoft.VisualBasic.Len(s)
        If MaxLength >= 2 And Microsoft.VisualBasic.Mid(s, 1, 1) = ControlChars.Quote And Microsoft.VisualBasic.Mid(s, MaxLength, 1) = ControlChars.Quote Then
            myQtrim = Microsoft.VisualBasic.Mid(s, 2, MaxLength - 2)
        Else
            myQtrim = s
        End If
    End Function
    ''' <summary>
    ''' Only leading spaces, tabs and null characters are skipped, so a quoted field followed by
    ''' blanks keeps its quotes. A blank or empty value gives "".
    ''' </summary>
    Private Function myTrim(ByVal strbuf) As String
        Dim MaxLength As Long
        Dim sp As Integer
        MaxLength = Microsoft.VisualBasic.Len(strbuf)
        For sp = 1 To MaxLength
            If Microsoft.VisualBasic.Mid(strbuf, sp, 1) = " " Then
                ' OK
            ElseIf Microsoft.VisualBasic.Mid(strbuf, sp, 1) = vbTab Then
                ' OK
            ElseIf Microsoft.VisualBasic.Mid(strbuf, sp, 1) = vbNullChar Then
                ' OK
            Else
                Exit For
            End If
        Next sp
        If sp > MaxLength Then
            myTrim = ""
        Else
            myTrim = myQtrim(Microsoft.VisualBasic.Mid(strbuf, sp))
        End If
    End Function
    ''' <summary>
    ''' cp is the position of the last field-ending comma, starting at 0. A quote toggles quoteFlag
    ''' wherever it appears, and commas seen while it is set stay in the field. Example: x,"y,z"
    ''' yields "x" at the comma in position 2, then the closing quote at position 7 yields "y,z".
    ''' Empty input gives an empty Collection.
    ''' </summary>
    Public Function GetParmListFromTextData(ByVal buf As String) As Microsoft.VisualBasic.Collection
        '-------------------------------------------------------------------------------
        'ＨＮ：        GetParmListFromTextData
        'ＦＮ：        テキストデータ(ex. "    data,data, data , data  ")からコレクションデータを取得する
        '-------------------------------------------------------------------------------
        Dim col As New Microsoft.VisualBasic.Collection
        Dim incount As Integer
        Dim cp, bufLen As Integer
        Dim sbuf As String
        Dim quoteFlag As Boolean

        bufLen = Microsoft.VisualBasic.Len(buf)
        cp = 0
        quoteFlag = False

        For incount = 1 To bufLen
            If Microsoft.VisualBasic.Mid(buf, incount, 1) = "," Then
                '「,」であれば
                If quoteFlag = True Then '「"」の中である
                Else
                    ' cp now points at the field's first character; if that is this comma, the
                    ' field is empty.
                    cp = cp + 1
                    If cp = incount Then
                        sbuf = ""
                    Else
                        sbuf = Microsoft.VisualBasic.Mid(buf, cp, incount - cp)
                    End If
                    col.Add(myTrim(sbuf))
                    cp = incount
                End If
            ElseIf Microsoft.VisualBasic.Mid(buf, incount, 1) = ControlChars.Quote Then
                '「"」であれば
                If quoteFlag = True Then '「"」の中である
                    ' A closing quote at the very end adds the last field, and cp = bufLen stops
                    ' the tail step from adding it again.
                    If incount = bufLen Then
                        sbuf = Microsoft.VisualBasic.Mid(buf, cp + 1, incount - cp)
                        col.Add(myTrim(sbuf))
                        cp = bufLen
                        Exit For
                    ElseIf Microsoft.VisualBasic.Mid(buf, incount + 1, 1) = ControlChars.Quote Then
                        ' Two quotes inside quotes are an escaped quote; advancing the loop
                        ' variable skips the second so it does not reopen quoting.
                        incount = incount + 1
                    Else
                        quoteFlag = False
                    End If
                Else
                    quoteFlag = True
                End If
            Else
                '「,」でも「"」でもない
            End If
        Next
        ' Text after the last comma becomes the final item; a trailing comma leaves cp at bufLen,
        ' so "a," yields one item.
        If cp <> bufLen Then
            sbuf = Microsoft.VisualBasic.Mid(buf, cp + 1)
            col.Add(myTrim(sbuf))
        End If
        Return col
    End Function
    ''' <summary>
    ''' Every quote is doubled, and the value is enclosed in quotes only if it then contains a comma
    ''' or CRLF: a"b,c becomes "a""b,c", while a"b becomes a""b.
    ''' </summary>
    Public Function PackData(ByVal sdata As String) As String
        '-------------------------------------------------------------------------------
        'ＨＮ：        PackData
        'ＦＮ：        入力データをパックする
        '-------------------------------------------------------------------------------
        Dim MaxLength As Integer
        Dim sp As Integer
        Dim wrkString As String

        MaxLength = Microsoft.VisualBasic.Len(sdata)
        wrkString = ""

        For sp = 1 To MaxLength
            If Microsoft.VisualBasic.Mid(sdata, sp, 1) = ControlChars.Quote Then
                wrkString = wrkString & ControlChars.Quote & ControlChars.Quote
            Else
                wrkString = wrkString & Microsoft.VisualBasic.Mid(sdata, sp, 1)
            End If
        Next sp
        If Microsoft.VisualBasic.Strings.InStr(1, wrkString, ",") > 0 _
        Or Microsoft.VisualBasic.Strings.InStr(1, wrkString, ControlChars.CrLf) > 0 Then
            wrkString = ControlChars.Quote & wrkString & ControlChars.Quote
        End If

        Return wrkString
    End Function
End Module
