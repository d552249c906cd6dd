<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormTests

    <Fact>
    Public Sub Create_ListsEverySheetInTheBooksOrder()
        ' FormMain_Load copies m_fullPath into TextBox1, so setting it before the form is built
        ' makes Button2 open sheets.xls from the test output folder.
        m_fullPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sheets.xls")
        Using f As New FormMain
            f.Show()
            ' This stale entry shows that Button2 clears the list before filling it.
            f.ListBox1.Items.Add("前の一覧")
            f.Button2.PerformClick()
            Assert.Equal({"表紙", "Data,2005", "Sheet3"}, f.ListBox1.Items.Cast(Of String)().ToArray())
        End Using
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub VersionButton_OpensTheDialogWithItsPictures_AndCloseClosesIt()
        Dim dialog As FormVersion = Nothing
        Using f As New FormMain, t As New Timer With {.Interval = 200}
            ' ShowDialog blocks Button3's click, so only a timer ticking in the dialog's message
            ' loop can find the dialog and press its Button1; stopping first keeps it to one
            ' click.
            AddHandler t.Tick, Sub()
                                   dialog = Application.OpenForms.OfType(Of FormVersion)().FirstOrDefault()
                                   If dialog IsNot Nothing Then t.Stop() : dialog.Button1.PerformClick()
                               End Sub
            f.Show()
            t.Start()
            f.Button3.PerformClick()
        End Using
        Application.DoEvents()
        ' The dialog variable outlives the Using block, so its images are checked after it has
        ' closed.
        Assert.Equal(New Size(240, 64), dialog.PictureBox3.Image.Size)
        Assert.Equal(New Size(40, 32), dialog.PictureBox2.Image.Size)
        Assert.NotNull(dialog.Icon)
        Assert.False(dialog.Visible)
    End Sub

End Class
