''' <summary>
''' The main window's jobs, driven through its menu, panes and controls.
''' </summary>
Public Class MainTests

    Public Sub New()
        TestHelper.ResetAll()
    End Sub

    <Fact>
    Public Sub Start_OpensThePanesAndTheList()
        Dim frm As frmMain = TestHelper.ShowMain()
        Assert.Same(frm.splFolder, frm.docFolder.Parent.Parent)
        Assert.Same(frm.splFolder, frm.docFile.Parent.Parent)
        Assert.Same(frm.splLog, frm.docLog.Parent.Parent)
        Assert.Equal({"Path", "Name", "Size", "Type", "WriteDate"}, frm.lvwFile.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        Assert.True(frm.stsMain.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Seek_FindsListedFilesOutsideExclusions()
        Dim strTop As String = TestHelper.MakeTree("a.txt", "b.dat", "sub/c.TXT", "sub/deep/d.txt", "skip/e.txt", "skip/in/f.txt", "skipped/g.txt")
        My.MySettings.Default.TopFolder = strTop
        My.MySettings.Default.Exclusion = IO.Path.Combine(strTop, "skip") & "|"
        My.MySettings.Default.FileExt = "|.txt"
        Dim frm As frmMain = TestHelper.ShowMain()
        frm.mnuSeek.PerformClick()
        TestHelper.WaitSeek(frm)

        Dim lstFound As New List(Of String)
        For Each strFolder As String In frm.lstFolder.Items.Cast(Of String).ToArray()
            frm.lstFolder.SelectedItem = strFolder
            lstFound.AddRange(frm.lvwFile.Items.Cast(Of ListViewItem).Select(Function(i) IO.Path.Combine(i.SubItems(0).Text, i.SubItems(1).Text).Substring(strTop.Length + 1)))
        Next
        lstFound.Sort()
        Assert.Equal({"a.txt", "skipped" & IO.Path.DirectorySeparatorChar & "g.txt", "sub" & IO.Path.DirectorySeparatorChar & "c.TXT", IO.Path.Combine("sub", "deep", "d.txt")}, lstFound)
        Assert.Contains(My.Resources.Msg.log0002 & "4", frm.txtLog.Text)
        Assert.Contains(My.Resources.Msg.log0004, frm.txtLog.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Seek_WithoutTopFolder_ShowsMsg0001()
        Dim frm As frmMain = TestHelper.ShowMain()
        Dim lstTexts As List(Of String) = TestHelper.Answer(Sub() frm.mnuSeek.PerformClick())
        Assert.Equal({My.Resources.Msg.Msg0001}, lstTexts)
        Assert.False(frm.bgwSeek.IsBusy)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SeekAtStartupAndByTimer_RunWithoutAsking()
        Dim strTop As String = TestHelper.MakeTree("a.txt")
        My.MySettings.Default.TopFolder = strTop
        My.MySettings.Default.FileExt = ".txt"
        My.MySettings.Default.SeekStartup = True
        My.MySettings.Default.SeekAuto = True
        My.MySettings.Default.SeekInterval = 10
        Dim frm As frmMain = TestHelper.ShowMain()
        TestHelper.WaitSeek(frm)
        Assert.Equal(1, frm.lvwFile.Items.Count)
        Assert.Equal(600000, frm.tmrSeek.Interval)
        Assert.True(frm.tmrSeek.Enabled)

        IO.File.WriteAllText(IO.Path.Combine(strTop, "b.txt"), "b")
        frm.tmrSeek.Interval = 1
        Dim datLimit As Date = Now.AddSeconds(10)
        Do While frm.lvwFile.Items.Count < 2 AndAlso Now < datLimit
            Application.DoEvents()
        Loop
        Assert.Equal(2, frm.lvwFile.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AutomaticSeekWithoutTopFolder_OnlyLogs()
        My.MySettings.Default.SeekStartup = True
        Dim frm As frmMain = TestHelper.ShowMain()
        Assert.Contains(My.Resources.Msg.Msg0001, frm.txtLog.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub CheckAndIndex_AreThereAtTheNextStart()
        Dim strTop As String = TestHelper.MakeTree("a.txt", "b.txt", "sub/c.txt")
        Dim frm As frmMain = TestHelper.SeekTree(strTop, ".txt")
        frm.lstFolder.SelectedItem = strTop
        frm.lvwFile.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "b.txt").Checked = True
        frm.Close()

        frm = TestHelper.ShowMain()
        Assert.Equal({strTop, IO.Path.Combine(strTop, "sub")}, frm.lstFolder.Items.Cast(Of String))
        Assert.Equal(strTop, frm.lstFolder.SelectedItem)
        Assert.Equal({"b.txt"}, frm.lvwFile.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        Dim objItem As ListViewItem = frm.lvwFile.Items(0)
        Assert.Equal(".txt", objItem.SubItems(3).Text)
        Assert.True(frm.imlIcon.Images.ContainsKey(objItem.ImageKey))

        frm.lvwFile.CheckedItems(0).Checked = False
        frm.Close()
        frm = TestHelper.ShowMain()
        Assert.Empty(frm.lvwFile.CheckedItems)
        frm.Close()
    End Sub

    <Fact>
    Public Sub WindowValues_AreThereAtTheNextStart()
        Dim frm As frmMain = TestHelper.ShowMain()
        frm.Size = New Size(700, 500)
        frm.splFolder.SplitterDistance = 150
        frm.splLog.SplitterDistance = frm.splLog.Height - frm.splLog.SplitterWidth - 80
        frm.clmName.Width = 123
        frm.mnuStatusBar.PerformClick()
        frm.mnuLog.PerformClick()
        Assert.False(frm.stsMain.Visible)
        Assert.True(frm.splLog.Panel2Collapsed)
        frm.Close()
        My.MySettings.Default.Reload()

        frm = TestHelper.ShowMain()
        Assert.Equal(New Size(700, 500), frm.Size)
        Assert.Equal(150, frm.splFolder.SplitterDistance)
        Assert.Equal(123, frm.clmName.Width)
        Assert.False(frm.mnuStatusBar.Checked)
        Assert.True(frm.splLog.Panel2Collapsed)
        Assert.False(frm.splFolder.Panel1Collapsed)
        frm.mnuLog.PerformClick()
        Assert.Equal(80, frm.splLog.Panel2.Height)
        frm.Close()
    End Sub

    <Fact>
    Public Sub PaneButtons_MoveTheirSplitters()
        Dim frm As frmMain = TestHelper.ShowMain()
        frm.docFolder.btnMin.PerformClick()
        Assert.Equal(0, frm.splFolder.SplitterDistance)
        frm.docFile.btnMax.PerformClick()
        Assert.Equal(0, frm.splFolder.SplitterDistance)
        frm.docFolder.btnMax.PerformClick()
        Assert.InRange(frm.splFolder.Panel2.Width, 0, 1)
        frm.docLog.btnMax.PerformClick()
        Assert.Equal(0, frm.splLog.SplitterDistance)
        frm.docLog.btnMin.PerformClick()
        Assert.InRange(frm.splLog.Panel2.Height, 0, 1)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SaveButtons_WriteTheLogAndTheIndex()
        Dim strTop As String = TestHelper.MakeTree("a.txt")
        Dim frm As frmMain = TestHelper.SeekTree(strTop, ".txt")

        Dim strLog As String = IO.Path.Combine(strTop, "log.txt")
        Assert.Equal({My.Resources.Msg.Msg0003}, TestHelper.Answer(Sub() frm.docLog.btnSave.PerformClick(), strLog))
        Assert.Contains(My.Resources.Msg.log0001, IO.File.ReadAllText(strLog))

        Dim strXml As String = IO.Path.Combine(strTop, "index.xml")
        TestHelper.Answer(Sub() frm.docFile.btnSave.PerformClick(), strXml)
        frm.Close()
        Dim objXml As New XmlFileData With {.strXmlPath = strXml}
        Dim lstFolders As New List(Of String)
        Assert.True(objXml.LoadFilesInfo(lstFolders))
        Assert.Equal({strTop}, lstFolders)
        Assert.Equal("a.txt", objXml.dicFiles(strTop).Single().Name)
    End Sub

End Class
