''' <summary>
''' The form edits a Config object handed to its constructor. On Load, Display copies the config's
''' folder lists, extension list, startup and auto flags and interval into the controls. Edits stay
''' in the controls until OK, when SetConfig writes them back and SaveConfig is called; Cancel
''' closes without writing anything. Folders enter the two lists through a folder dialog or by drag
''' and drop, and the extension text is normalized whenever it loses focus. Every handler catches
''' its own exceptions and logs them through My.Application.Log, and most also show a critical
''' message box.
''' </summary>
Public Class frmConfig

    ''' <summary>
    ''' SetConfig writes into this object, and btnOk_Click reads SaveConfig and strError back from
    ''' it, so it must be set before the form loads.
    ''' </summary>
    Private objConfig As Config

    Public Sub New(ByVal prmConfig As Config)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        objConfig = prmConfig
    End Sub

    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Display has its own handler, so this catch only sees exceptions raised outside it.
            Me.Display()
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub Display()
        Try
            For Each strTopFolder As String In Me.objConfig.lstTopFolder
                ' Blank entries are skipped so they never appear as list rows, and so SetConfig
                ' never writes them back.
                If strTopFolder <> "" Then
                    Me.lstTopFolder.Items.Add(strTopFolder)
                End If
            Next
            For Each strExclusion As String In Me.objConfig.lstExclusion
                If strExclusion <> "" Then
                    Me.lstExclusion.Items.Add(strExclusion)
                End If
            Next

            ' Extensions are shown one per line with no blank filtering, unlike the two folder
            ' lists.
            Me.txtExtList.Lines = Me.objConfig.lstFileExt.ToArray()

            If Me.objConfig.bolSeekStartup Then
                Me.chkSeekStartup.Checked = True
            Else
                Me.chkSeekStartup.Checked = False
            End If

            ' The interval control is enabled only when auto seek is on, the same rule
            ' chkSeekAuto_CheckedChanged keeps while the user edits.
            If Me.objConfig.bolSeekAuto Then
                Me.chkSeekAuto.Checked = True
                Me.numSeekInterval.Enabled = True
            Else
                Me.chkSeekAuto.Checked = False
                Me.numSeekInterval.Enabled = False
            End If

            ' NumericUpDown.Value throws when set outside Minimum..Maximum, so the stored interval
            ' is clamped first. For example, with Minimum 1, a stored 0 shows as 1 and is saved as
            ' 1 on OK.
            If Me.objConfig.intSeekInterval < Me.numSeekInterval.Minimum Then
                Me.numSeekInterval.Value = Me.numSeekInterval.Minimum
            ElseIf Me.objConfig.intSeekInterval > Me.numSeekInterval.Maximum Then
                Me.numSeekInterval.Value = Me.numSeekInterval.Maximum
            Else
                Me.numSeekInterval.Value = Me.objConfig.intSeekInterval
            End If

            ' Selecting the first row gives the delete button a target without the user clicking
            ' first.
            If Me.lstTopFolder.Items.Count > 0 Then
                Me.lstTopFolder.SelectedItem = Me.lstTopFolder.Items(0)
            End If
            If Me.lstExclusion.Items.Count > 0 Then
                Me.lstExclusion.SelectedItem = Me.lstExclusion.Items(0)
            End If
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub btnAddTopFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTopFolder.Click
        Try
            Dim objDialog As New FolderBrowserDialog
            If objDialog.ShowDialog() = DialogResult.OK Then
                ' The chosen path is added as it stands, with no check for an entry already in the
                ' list.
                Me.lstTopFolder.Items.Add(objDialog.SelectedPath)
            End If
            objDialog.Dispose()
            objDialog = Nothing
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnDeleteTopFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTopFolder.Click
        Try
            ' Only the first selected item is removed. The first remaining row is then reselected,
            ' so repeated clicks keep deleting from the top.
            If Me.lstTopFolder.SelectedItems.Count > 0 Then
                Me.lstTopFolder.Items.Remove(Me.lstTopFolder.SelectedItems(0))
            End If
            If Me.lstTopFolder.Items.Count > 0 Then
                Me.lstTopFolder.SelectedItem = Me.lstTopFolder.Items.Item(0)
            End If
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub btnAddExclusion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddExclusion.Click
        Try
            Dim objDialog As New FolderBrowserDialog
            If objDialog.ShowDialog() = DialogResult.OK Then
                Me.lstExclusion.Items.Add(objDialog.SelectedPath)
            End If
            objDialog.Dispose()
            objDialog = Nothing
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnDeleteExclusion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteExclusion.Click
        Try
            If Me.lstExclusion.SelectedItems.Count > 0 Then
                Me.lstExclusion.Items.Remove(Me.lstExclusion.SelectedItems(0))
            End If
            If Me.lstExclusion.Items.Count > 0 Then
                Me.lstExclusion.SelectedItem = Me.lstExclusion.Items.Item(0)
            End If
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub txtExtList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtList.LostFocus
        Try
            Dim lstExt As New List(Of String)

            Dim strLine As String
            Dim strExts() As String
            Dim strExt As String
            Dim strTrimmed As String

            ' Each line is split on single spaces, so "jpg  png" yields an empty piece that the
            ' blank test drops. Tabs inside a line are not split, and Trim only strips them from
            ' the ends.
            For Each strLine In Me.txtExtList.Lines
                strExts = Split(strLine, Space$(1))
                For Each strExt In strExts
                    strTrimmed = strExt.Trim()
                    If strTrimmed <> "" Then
                        ' A missing leading dot is added, so "jpg" and ".jpg" become one entry.
                        ' Contains compares case-sensitively, so ".JPG" and ".jpg" are both kept.
                        If Not strTrimmed.StartsWith(".") Then
                            strTrimmed = "." & strTrimmed
                        End If
                        If Not lstExt.Contains(strTrimmed) Then
                            lstExt.Add(strTrimmed)
                        End If
                    End If
                Next
            Next

            ' For example, lines "png jpg" and ".png" become ".jpg" and ".png", one per line.
            lstExt.Sort()

            Me.txtExtList.Lines = lstExt.ToArray()

        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' SetConfig is not called, so the config keeps the values it had when the form opened.
            Me.Close()
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
        End Try
    End Sub

    Private Sub chkSeekAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSeekAuto.CheckedChanged
        Try
            If Me.chkSeekAuto.Checked Then
                Me.numSeekInterval.Enabled = True
            Else
                Me.numSeekInterval.Enabled = False
            End If

        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Both failures show Err0002 followed by strError and leave the form open for another
            ' try. SetConfig clears the folder lists before copying, so an exception partway
            ' through leaves the config partly updated.
            If Not Me.SetConfig() Then
                MsgBox(My.Resources.Msg.Err0002 & vbCrLf & Me.objConfig.strError, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf Not Me.objConfig.SaveConfig() Then
                MsgBox(My.Resources.Msg.Err0002 & vbCrLf & Me.objConfig.strError, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Me.Close()
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & objException.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Function SetConfig() As Boolean
        Try
            Dim strItem As String

            Me.objConfig.lstTopFolder.Clear()
            ' Items are read back as String, which holds because every path added by Display, the
            ' dialogs or drag and drop is a string.
            For Each strItem In Me.lstTopFolder.Items
                Me.objConfig.lstTopFolder.Add(strItem)
            Next
            Me.objConfig.lstExclusion.Clear()
            For Each strItem In Me.lstExclusion.Items
                Me.objConfig.lstExclusion.Add(strItem)
            Next

            ' The text's lines are taken as they stand, so the extensions are only in normalized
            ' form if txtExtList_LostFocus has already run.
            Me.objConfig.lstFileExt = Me.txtExtList.Lines.ToList()

            If Me.chkSeekStartup.Checked Then
                Me.objConfig.bolSeekStartup = True
            Else
                Me.objConfig.bolSeekStartup = False
            End If

            If Me.chkSeekAuto.Checked Then
                Me.objConfig.bolSeekAuto = True
            Else
                Me.objConfig.bolSeekAuto = False
            End If

            ' CInt rounds the decimal Value to the nearest integer, sending halves to the even
            ' neighbour, so 2.5 becomes 2.
            Me.objConfig.intSeekInterval = CInt(Me.numSeekInterval.Value)

            Return True
        Catch objException As Exception
            My.Application.Log.WriteException(objException)
            Me.objConfig.strError = objException.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One handler serves both lists and only reads the dragged data, never the sender.
    ''' </summary>
    Private Sub lstFolder_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstTopFolder.DragOver, lstExclusion.DragOver
        Try
            ' When the drag carries no file list, GetData gives Nothing and the loop throws. That
            ' exception is logged and Effect is left unset here.
            Dim strFolders() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            Dim bolValue As Boolean = False
            ' Copy is offered only if every dropped path is an existing directory. A single file
            ' among the folders, or an empty array, leaves bolValue False and gives None.
            For Each strFolder As String In strFolders
                If Not System.IO.Directory.Exists(strFolder) Then
                    bolValue = False
                    Exit For
                Else
                    bolValue = True
                End If
            Next
            If bolValue Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If

        Catch ex As Exception
            My.Application.Log.WriteException(ex)
        End Try

    End Sub

    Private Sub lstFolder_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstTopFolder.DragDrop, lstExclusion.DragDrop
        Try
            ' The sender identifies the target list, because both lists share this handler.
            Dim lst As ListBox = CType(sender, ListBox)
            Dim strFolders() As String
            strFolders = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For Each strFolder As String In strFolders
                ' Each path is checked again on drop and only existing directories are added,
                ' without any duplicate check.
                If System.IO.Directory.Exists(strFolder) Then
                    lst.Items.Add(strFolder)
                End If
            Next
        Catch ex As Exception
            My.Application.Log.WriteException(ex)
        End Try
    End Sub

End Class
