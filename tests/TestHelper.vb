<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows in a test: settings and index in a temporary folder, and the modal
''' dialogs answered.
''' </summary>
Friend Module TestHelper

    Private ReadOnly strDataHome As String = CreateDataHome()

    ''' <summary>
    ''' Points the user's data folder, where My.Settings and the index live, at a temporary folder.
    ''' </summary>
    Private Function CreateDataHome() As String
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "tansaku-test-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strPath)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", strPath)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strPath)
        Return strPath
    End Function

    ''' <summary>
    ''' Starts from the default settings and no saved index.
    ''' </summary>
    Public Sub ResetAll()
        Dim strXml As String = New XmlFileData().strXmlPath
        If Not strXml.StartsWith(strDataHome) Then Throw New InvalidOperationException("not a test folder: " & strXml)
        My.MySettings.Default.Reset()
        If IO.File.Exists(strXml) Then IO.File.Delete(strXml)
    End Sub

    ''' <summary>
    ''' Makes a folder tree of files with given write dates; returns its top.
    ''' </summary>
    Public Function MakeTree(ByVal ParamArray strFiles() As String) As String
        Dim strTop As String = IO.Path.Combine(strDataHome, "tree" & Guid.NewGuid().ToString("N"))
        For Each strFile As String In strFiles
            Dim strPath As String = IO.Path.Combine(strTop, strFile)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(strPath))
            IO.File.WriteAllText(strPath, strFile)
        Next
        Return strTop
    End Function

    Public Function ShowMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Raises a control's event as a user's action would, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal objControl As Control, ByVal strMethod As String, ByVal objArgs As EventArgs)
        GetType(Control).GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {objArgs.GetType()}, Nothing).Invoke(objControl, {objArgs})
    End Sub

    ''' <summary>
    ''' Shows the main window after a seek of strTop for the given extensions.
    ''' </summary>
    Public Function SeekTree(ByVal strTop As String, ByVal strExts As String) As frmMain
        My.MySettings.Default.TopFolder = strTop
        My.MySettings.Default.FileExt = strExts
        Dim frm As frmMain = ShowMain()
        frm.mnuSeek.PerformClick()
        WaitSeek(frm)
        Return frm
    End Function

    Public Function ListedNames(ByVal frm As frmMain) As String()
        Return frm.lvwFile.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).OrderBy(Function(s) s).ToArray()
    End Function

    Public Sub WaitSeek(ByVal frm As frmMain)
        Dim datLimit As Date = Now.AddSeconds(30)
        Do While frm.bgwSeek.IsBusy AndAlso Now < datLimit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs objAction while answering what it opens: a file dialog gets strPath and is accepted, a
    ''' message box is closed. Returns the message boxes' texts.
    ''' </summary>
    Public Function Answer(ByVal objAction As Action, Optional ByVal strPath As String = "") As List(Of String)
        Dim lstTexts As New List(Of String)
        Dim tmrAnswer As New Timer With {.Interval = 200}
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each frmOpen As Form In Application.OpenForms.OfType(Of Form).ToArray()
                                           Select Case frmOpen.GetType().Name
                                               Case "MessageBoxForm"
                                                   lstTexts.Add(CStr(frmOpen.GetType().GetProperty("UIAMessage", flags).GetValue(frmOpen)))
                                                   frmOpen.Close()
                                               Case "DialogForm"
                                                   Dim objDialog As Object = frmOpen.GetType().GetField("owner", flags).GetValue(frmOpen)
                                                   CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(objDialog), ComboBox).Text = strPath
                                                   CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(objDialog), Button).PerformClick()
                                           End Select
                                       Next
                                   End Sub
        tmrAnswer.Start()
        objAction()
        tmrAnswer.Dispose()
        Return lstTexts
    End Function

End Module
