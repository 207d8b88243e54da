''' <summary>
''' The file list's filter and the thumbnail view.
''' </summary>
Public Class ViewTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset gives every test default settings
    ''' and no saved index; without it, the filter kept by the first test would narrow the second
    ''' test's list.
    ''' </summary>
    Public Sub New()
        TestHelper.ResetAll()
    End Sub

    <Fact>
    Public Sub Filter_NarrowsTheListAndIsKept()
        Dim strTop As String = TestHelper.MakeTree("old.txt", "new.txt", "pic.png")
        ' Only old.txt gets a set write date, while new.txt keeps the time MakeTree wrote it, so
        ' the date bounds below can separate the two.
        IO.File.SetLastWriteTime(IO.Path.Combine(strTop, "old.txt"), #1/5/2025 3:00:00 PM#)
        Dim frm As frmMain = TestHelper.SeekTree(strTop, ".png|.txt")
        Assert.Equal({"new.txt", "old.txt", "pic.png"}, TestHelper.ListedNames(frm))

        frm.lvwFile.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "new.txt").Checked = True
        frm.chkCheckedOnly.Checked = True
        Assert.Equal({"new.txt"}, TestHelper.ListedNames(frm))
        frm.chkCheckedOnly.Checked = False
        Assert.Equal(3, frm.lvwFile.Items.Count)

        ' The extension choices hold a leading empty entry followed by only the extensions found
        ' among the listed files, sorted.
        Assert.Equal({"", ".png", ".txt"}, frm.cmbExt.Items.Cast(Of String))
        frm.cmbExt.SelectedItem = ".txt"
        Assert.Equal({"new.txt", "old.txt"}, TestHelper.ListedNames(frm))
        frm.dtpTo.Checked = True
        frm.dtpTo.Value = #12/31/2025#
        Assert.Equal({"old.txt"}, TestHelper.ListedNames(frm))
        ' A bound takes its whole day.
        frm.dtpFrom.Checked = True
        ' old.txt was written at 3 PM, before this 11 PM bound, yet it stays listed.
        frm.dtpFrom.Value = #1/5/2025 11:00:00 PM#
        Assert.Equal({"old.txt"}, TestHelper.ListedNames(frm))
        frm.Close()

        ' The new window rebuilds the list from the saved index without another seek and restores
        ' the saved extension and date bounds.
        frm = TestHelper.ShowMain()
        Assert.Equal(".txt", frm.cmbExt.SelectedItem)
        Assert.True(frm.dtpTo.Checked)
        Assert.Equal(#1/5/2025#, frm.dtpFrom.Value.Date)
        Assert.Equal({"old.txt"}, TestHelper.ListedNames(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Thumbnails_ShowEachListedFileAndTellTheClick()
        Dim strTop As String = TestHelper.MakeTree("a.txt", "gone.txt")
        Using objImage As New Bitmap(300, 150)
            objImage.Save(IO.Path.Combine(strTop, "b.png"), Imaging.ImageFormat.Png)
        End Using
        Dim frm As frmMain = TestHelper.SeekTree(strTop, ".png|.txt")
        ' Deleting after the seek leaves gone.txt in the index though it is missing on disk.
        IO.File.Delete(IO.Path.Combine(strTop, "gone.txt"))

        frm.mnuThumbnail.PerformClick()
        Assert.False(frm.lvwFile.Visible)
        Dim objBoxes() As ThumbnailBox = frm.flpThumbnail.Controls.OfType(Of ThumbnailBox).OrderBy(Function(b) b.FileName).ToArray()
        Assert.Equal({"a.txt", "b.png", "gone.txt"}, objBoxes.Select(Function(b) b.lblName.Text))
        Assert.Same(objBoxes(0), objBoxes(0).lblName.Parent)
        Assert.Equal(Format(New IO.FileInfo(IO.Path.Combine(strTop, "b.png")).Length, "#,0"), objBoxes(1).lblSize.Text)
        ' a.txt has no picture and gets a 32 by 32 icon, while the 300 by 150 image shrinks to 100
        ' by 50, keeping its 2 to 1 ratio.
        Assert.Equal(New Size(32, 32), objBoxes(0).picThumb.Image.Size)
        Assert.Equal(New Size(100, 50), objBoxes(1).picThumb.Image.Size)
        ' A file gone since the seek still gets an icon.
        Assert.NotNull(objBoxes(2).picThumb.Image)

        ' The click goes to the size label, a child of the box, and still shows the box's full
        ' path.
        TestHelper.Raise(objBoxes(1).lblSize, "OnClick", EventArgs.Empty)
        Assert.Equal(IO.Path.Combine(strTop, "b.png"), frm.lblPath.Text)

        ' The extension filter also rebuilds the thumbnails, leaving only the two .txt boxes.
        frm.cmbExt.SelectedItem = ".txt"
        Assert.Equal({"a.txt", "gone.txt"}, frm.flpThumbnail.Controls.OfType(Of ThumbnailBox).Select(Function(b) b.FileName).OrderBy(Function(s) s))
        frm.mnuList.PerformClick()
        Assert.True(frm.lvwFile.Visible)
        Assert.False(frm.flpThumbnail.Visible)
        frm.Close()
    End Sub

End Class
