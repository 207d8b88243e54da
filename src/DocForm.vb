''' <summary>
''' DocForm shows a title label with optional Save, Min and Max buttons, and re-raises their clicks
''' as its own ClickSave, ClickMin and ClickMax events. The properties only store values in fields,
''' and the Paint handler copies them onto the label and the buttons' visibility. Min and Max first
''' move the splitter of the control two levels up (Me.Parent.Parent), reached late-bound through
''' its Orientation, SplitterDistance and SplitterWidth members, and only then raise their event.
''' TopLeft says whether this control sits in the first (top or left) pane, which decides which way
''' each button pushes the splitter.
''' </summary>
Public Class DocForm
    Private Enum btnType As Integer
        ''' <summary>
        ''' The values are only compared with each other inside btnClick, never stored or exposed.
        ''' </summary>
        Min = 1
        Max = 2
    End Enum

    Public Event ClickSave As EventHandler
    Public Event ClickMin As EventHandler
    Public Event ClickMax As EventHandler

    Private strTitle As String
    Private bolSaveBtn As Boolean
    Private bolMinBtn As Boolean
    Private bolMaxBtn As Boolean
    ''' <summary>
    ''' Set to True when this control sits in the first pane of the split, since btnClick reads it
    ''' to choose the splitter direction.
    ''' </summary>
    Private bolTopLeft As Boolean

    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal value As String)
            strTitle = value
        End Set
    End Property

    Public Property SaveBtn() As Boolean
        Get
            Return bolSaveBtn
        End Get
        Set(ByVal value As Boolean)
            bolSaveBtn = value
        End Set
    End Property

    Public Property MinBtn() As Boolean
        Get
            Return bolMinBtn
        End Get
        Set(ByVal value As Boolean)
            bolMinBtn = value
        End Set
    End Property

    Public Property MaxBtn() As Boolean
        Get
            Return bolMaxBtn
        End Get
        Set(ByVal value As Boolean)
            bolMaxBtn = value
        End Set
    End Property

    Public Property TopLeft() As Boolean
        Get
            Return bolTopLeft
        End Get
        Set(ByVal value As Boolean)
            bolTopLeft = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The setters do not repaint, so a new Title or button flag shows only at the next Paint.
    ''' </summary>
    Private Sub DocForm_Paint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Paint
        Me.btnSave.Visible = bolSaveBtn
        Me.btnMin.Visible = bolMinBtn
        Me.btnMax.Visible = bolMaxBtn
        Me.lblText.Text = strTitle
    End Sub

    Private Sub btnMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMin.Click
        btnClick(btnType.Min)
        ' The splitter has already moved when ClickMin handlers run, and an exception from them is
        ' not caught here.
        RaiseEvent ClickMin(sender, e)
    End Sub
    Private Sub btnMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMax.Click
        btnClick(btnType.Max)
        RaiseEvent ClickMax(sender, e)
    End Sub

    Private Sub btnClick(ByVal intType As btnType)
        Try
            Dim objPanel As Object
            ' Any failure, such as a missing grandparent or one without these members, is
            ' swallowed by the empty Catch, and the Focus call is then skipped too.
            objPanel = Me.Parent.Parent
            Select Case objPanel.Orientation
                Case System.Windows.Forms.Orientation.Horizontal
                    ' And binds tighter than Or, so this is (TopLeft And Min) Or (Not TopLeft And
                    ' Max): Min on the first pane or Max on the second sets the distance to 0.
                    If bolTopLeft And intType = btnType.Min Or Not bolTopLeft And intType = btnType.Max Then
                        objPanel.SplitterDistance = 0
                    Else
                        ' Otherwise the splitter goes to the far edge, e.g. Height 400 with
                        ' SplitterWidth 4 gives 396.
                        objPanel.SplitterDistance = objPanel.Height - objPanel.SplitterWidth
                    End If
                Case System.Windows.Forms.Orientation.Vertical
                    If bolTopLeft And intType = btnType.Min Or Not bolTopLeft And intType = btnType.Max Then
                        objPanel.SplitterDistance = 0
                    Else
                        objPanel.SplitterDistance = objPanel.Width - objPanel.SplitterWidth
                    End If
            End Select
            Me.txtDummy.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Me.txtDummy.Focus()
            ' Handlers run inside this Try, so an exception from any ClickSave handler is logged
            ' and shown in a message box.
            RaiseEvent ClickSave(sender, e)
        Catch ex As Exception
            My.Application.Log.WriteException(ex)
            MsgBox(My.Resources.Msg.Err9999 & vbCrLf & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
