''' <summary>
''' The settings dialog, the settings and the saved index as the program uses them.
''' </summary>
Public Class ConfigTests

    Public Sub New()
        TestHelper.ResetAll()
    End Sub

    <Fact>
    Public Sub Dialog_OkSavesAndCancelLeaves()
        Dim strTop As String = TestHelper.MakeTree("a/x.txt", "b/y.txt")
        Dim objConfig As New Config
        Assert.True(objConfig.ReadConfig())
        Dim frm As New frmConfig(objConfig)
        frm.Show()
        Dim objDrop As New DataObject(DataFormats.FileDrop, New String() {IO.Path.Combine(strTop, "a"), IO.Path.Combine(strTop, "a", "x.txt"), IO.Path.Combine(strTop, "b")})
        TestHelper.Raise(frm.lstTopFolder, "OnDragDrop", New DragEventArgs(objDrop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal({IO.Path.Combine(strTop, "a"), IO.Path.Combine(strTop, "b")}, frm.lstTopFolder.Items.Cast(Of String))
        frm.lstTopFolder.SelectedIndex = 0
        frm.btnDeleteTopFolder.PerformClick()
        frm.txtExtList.Text = "txt .log" & vbCrLf & "txt"
        TestHelper.Raise(frm.txtExtList, "OnLostFocus", EventArgs.Empty)
        Assert.Equal({".log", ".txt"}, frm.txtExtList.Lines)
        frm.chkSeekAuto.Checked = True
        frm.numSeekInterval.Value = 30
        frm.btnOk.PerformClick()

        My.MySettings.Default.Reload()
        Assert.Equal(IO.Path.Combine(strTop, "b"), My.MySettings.Default.TopFolder)
        Assert.Equal(".log|.txt", My.MySettings.Default.FileExt)
        Assert.True(My.MySettings.Default.SeekAuto)
        Assert.Equal(30, My.MySettings.Default.SeekInterval)

        frm = New frmConfig(objConfig)
        frm.Show()
        Assert.Equal({IO.Path.Combine(strTop, "b")}, frm.lstTopFolder.Items.Cast(Of String))
        Assert.Equal(30D, frm.numSeekInterval.Value)
        frm.btnDeleteTopFolder.PerformClick()
        frm.chkSeekAuto.Checked = False
        frm.btnCancel.PerformClick()
        Assert.Equal({IO.Path.Combine(strTop, "b")}, objConfig.lstTopFolder)
        Assert.True(objConfig.bolSeekAuto)
    End Sub

    <Fact>
    Public Sub Config_ListsRoundTripThroughTheSettings()
        Dim objConfig As New Config
        Assert.True(objConfig.ReadConfig())
        Assert.Equal({""}, objConfig.lstTopFolder)
        Assert.Equal(Config.DefaultSysLogSplitter, objConfig.intSysLogSplitter)
        objConfig.lstExclusion = New List(Of String) From {"", "/a", "", "/b"}
        Assert.True(objConfig.SaveConfig())
        Assert.Equal("/a||/b", My.MySettings.Default.Exclusion)
        Assert.Equal("", My.MySettings.Default.TopFolder)
        Assert.True(objConfig.ReadConfig())
        Assert.Equal({"/a", "", "/b"}, objConfig.lstExclusion)
    End Sub

    <Fact>
    Public Sub Index_RoundTripsAndRefusesAForeignFile()
        Dim strTop As String = TestHelper.MakeTree("x.txt")
        Dim objXml As New XmlFileData
        Dim datDate As New Date(2024, 2, 3, 4, 5, 6)
        objXml.dicFiles.Add("/f", {New FileData With {.Folder = "/f", .Name = "n", .CreateDate = datDate, .WriteDate = datDate.AddDays(1), .Size = 3000000000L}})
        objXml.dicCheckedList.Add("/f\n", Nothing)
        Assert.True(objXml.SaveFilesInfo("", objXml.dicFiles))

        Dim objLoaded As New XmlFileData
        Dim lstFolders As List(Of String) = Nothing
        Assert.True(objLoaded.LoadFilesInfo(lstFolders))
        Dim datFile As FileData = objLoaded.dicFiles("/f").Single()
        Assert.Equal({datDate, datDate.AddDays(1)}, {datFile.CreateDate, datFile.WriteDate})
        Assert.Equal(3000000000L, datFile.Size)
        Assert.True(datFile.Checked)
        Assert.True(objLoaded.dicCheckedList.ContainsKey("/f\n"))
        ' A second load replaces what the first loaded.
        Assert.True(objLoaded.LoadFilesInfo(lstFolders))
        Assert.Single(objLoaded.dicCheckedList)

        Dim objForeign As New XmlFileData With {.strXmlPath = IO.Path.Combine(strTop, "x.txt")}
        IO.File.WriteAllText(objForeign.strXmlPath, "<Files xmlns=""http://other"" />")
        Assert.False(objForeign.LoadFilesInfo(lstFolders))
        Assert.NotEmpty(objForeign.strErrMsg)
        objForeign.strXmlPath = IO.Path.Combine(strTop, "none.xml")
        Assert.True(objForeign.LoadFilesInfo(lstFolders))
        Assert.Empty(lstFolders)
    End Sub

    <Fact>
    Public Sub Messages_AreAllThere()
        For Each strName As String In {"Err0001", "Err0002", "Err9999", "log0001", "log0002", "log0003", "log0004", "log0005", "Msg0001", "Msg0002", "Msg0003"}
            Assert.False(String.IsNullOrEmpty(My.Resources.Msg.ResourceManager.GetString(strName)), strName)
        Next
    End Sub

End Class
