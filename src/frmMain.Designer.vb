<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeek = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStatusBar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLog = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuList = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuThumbnail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.stsMain = New System.Windows.Forms.StatusStrip
        Me.lblSeekTitle = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblSeek = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblPath = New System.Windows.Forms.ToolStripStatusLabel
        Me.splLog = New System.Windows.Forms.SplitContainer
        Me.splFolder = New System.Windows.Forms.SplitContainer
        Me.docFolder = New Tansaku.DocForm
        Me.lstFolder = New System.Windows.Forms.ListBox
        Me.docFile = New Tansaku.DocForm
        Me.pnlFile = New System.Windows.Forms.Panel
        Me.lvwFile = New System.Windows.Forms.ListView
        Me.clmPath = New System.Windows.Forms.ColumnHeader
        Me.clmName = New System.Windows.Forms.ColumnHeader
        Me.clmSize = New System.Windows.Forms.ColumnHeader
        Me.clmType = New System.Windows.Forms.ColumnHeader
        Me.clmWriteDate = New System.Windows.Forms.ColumnHeader
        Me.imlIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.flpThumbnail = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlFilter = New System.Windows.Forms.Panel
        Me.lblFrom = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.lblTo = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.lblExt = New System.Windows.Forms.Label
        Me.cmbExt = New System.Windows.Forms.ComboBox
        Me.chkCheckedOnly = New System.Windows.Forms.CheckBox
        Me.docLog = New Tansaku.DocForm
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.tmrSeek = New System.Windows.Forms.Timer(Me.components)
        Me.bgwSeek = New System.ComponentModel.BackgroundWorker
        Me.mnuMain.SuspendLayout()
        Me.stsMain.SuspendLayout()
        Me.splLog.Panel1.SuspendLayout()
        Me.splLog.Panel2.SuspendLayout()
        Me.splLog.SuspendLayout()
        Me.splFolder.Panel1.SuspendLayout()
        Me.splFolder.Panel2.SuspendLayout()
        Me.splFolder.SuspendLayout()
        Me.docFolder.SuspendLayout()
        Me.docFile.SuspendLayout()
        Me.pnlFile.SuspendLayout()
        Me.pnlFilter.SuspendLayout()
        Me.docLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTool})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(784, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSeek, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuSeek
        '
        Me.mnuSeek.Name = "mnuSeek"
        Me.mnuSeek.Text = "探索(&S)"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "終了(&X)"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStatusBar, Me.mnuFolder, Me.mnuLog, Me.mnuSeparator, Me.mnuList, Me.mnuThumbnail})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Text = "表示(&V)"
        '
        'mnuStatusBar
        '
        Me.mnuStatusBar.Checked = True
        Me.mnuStatusBar.CheckOnClick = True
        Me.mnuStatusBar.Name = "mnuStatusBar"
        Me.mnuStatusBar.Text = "ステータスバー(&B)"
        '
        'mnuFolder
        '
        Me.mnuFolder.Checked = True
        Me.mnuFolder.CheckOnClick = True
        Me.mnuFolder.Name = "mnuFolder"
        Me.mnuFolder.Text = "フォルダ(&D)"
        '
        'mnuLog
        '
        Me.mnuLog.Checked = True
        Me.mnuLog.CheckOnClick = True
        Me.mnuLog.Name = "mnuLog"
        Me.mnuLog.Text = "ログ(&L)"
        '
        'mnuSeparator
        '
        Me.mnuSeparator.Name = "mnuSeparator"
        '
        'mnuList
        '
        Me.mnuList.Checked = True
        Me.mnuList.Name = "mnuList"
        Me.mnuList.Text = "一覧(&I)"
        '
        'mnuThumbnail
        '
        Me.mnuThumbnail.Name = "mnuThumbnail"
        Me.mnuThumbnail.Text = "サムネイル(&T)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfig})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuConfig
        '
        Me.mnuConfig.Name = "mnuConfig"
        Me.mnuConfig.Text = "設定(&O)..."
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblSeekTitle, Me.lblSeek, Me.lblPath})
        Me.stsMain.Location = New System.Drawing.Point(0, 540)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(784, 22)
        Me.stsMain.TabIndex = 2
        '
        'lblSeekTitle
        '
        Me.lblSeekTitle.Name = "lblSeekTitle"
        Me.lblSeekTitle.Text = "探索:"
        '
        'lblSeek
        '
        Me.lblSeek.Name = "lblSeek"
        '
        'lblPath
        '
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Spring = True
        Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'splLog
        '
        Me.splLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splLog.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splLog.Location = New System.Drawing.Point(0, 24)
        Me.splLog.Name = "splLog"
        Me.splLog.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splLog.Panel1.Controls.Add(Me.splFolder)
        Me.splLog.Panel1MinSize = 0
        Me.splLog.Panel2.Controls.Add(Me.docLog)
        Me.splLog.Panel2MinSize = 0
        Me.splLog.Size = New System.Drawing.Size(784, 516)
        Me.splLog.SplitterDistance = 412
        Me.splLog.TabIndex = 1
        '
        'splFolder
        '
        Me.splFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splFolder.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splFolder.Location = New System.Drawing.Point(0, 0)
        Me.splFolder.Name = "splFolder"
        Me.splFolder.Panel1.Controls.Add(Me.docFolder)
        Me.splFolder.Panel1MinSize = 0
        Me.splFolder.Panel2.Controls.Add(Me.docFile)
        Me.splFolder.Panel2MinSize = 0
        Me.splFolder.Size = New System.Drawing.Size(784, 412)
        Me.splFolder.SplitterDistance = 200
        Me.splFolder.TabIndex = 0
        '
        'docFolder
        '
        Me.docFolder.Controls.Add(Me.lstFolder)
        Me.lstFolder.BringToFront()
        Me.docFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docFolder.MaxBtn = True
        Me.docFolder.MinBtn = True
        Me.docFolder.Name = "docFolder"
        Me.docFolder.SaveBtn = False
        Me.docFolder.Title = "フォルダ"
        Me.docFolder.TopLeft = True
        '
        'lstFolder
        '
        Me.lstFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFolder.FormattingEnabled = True
        Me.lstFolder.IntegralHeight = False
        Me.lstFolder.Name = "lstFolder"
        Me.lstFolder.TabIndex = 0
        '
        'docFile
        '
        Me.docFile.Controls.Add(Me.pnlFile)
        Me.pnlFile.BringToFront()
        Me.docFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docFile.MaxBtn = True
        Me.docFile.MinBtn = True
        Me.docFile.Name = "docFile"
        Me.docFile.SaveBtn = True
        Me.docFile.Title = "ファイル"
        Me.docFile.TopLeft = False
        '
        'pnlFile
        '
        Me.pnlFile.Controls.Add(Me.lvwFile)
        Me.pnlFile.Controls.Add(Me.flpThumbnail)
        Me.pnlFile.Controls.Add(Me.pnlFilter)
        Me.pnlFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.TabIndex = 0
        '
        'lvwFile
        '
        Me.lvwFile.CheckBoxes = True
        Me.lvwFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmPath, Me.clmName, Me.clmSize, Me.clmType, Me.clmWriteDate})
        Me.lvwFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwFile.FullRowSelect = True
        Me.lvwFile.Name = "lvwFile"
        Me.lvwFile.SmallImageList = Me.imlIcon
        Me.lvwFile.TabIndex = 0
        Me.lvwFile.UseCompatibleStateImageBehavior = False
        Me.lvwFile.View = System.Windows.Forms.View.Details
        '
        'clmPath
        '
        Me.clmPath.Text = "Path"
        '
        'clmName
        '
        Me.clmName.Text = "Name"
        '
        'clmSize
        '
        Me.clmSize.Text = "Size"
        Me.clmSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'clmType
        '
        Me.clmType.Text = "Type"
        '
        'clmWriteDate
        '
        Me.clmWriteDate.Text = "WriteDate"
        '
        'imlIcon
        '
        Me.imlIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlIcon.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlIcon.TransparentColor = System.Drawing.Color.Transparent
        '
        'flpThumbnail
        '
        Me.flpThumbnail.AutoScroll = True
        Me.flpThumbnail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpThumbnail.Name = "flpThumbnail"
        Me.flpThumbnail.TabIndex = 1
        Me.flpThumbnail.Visible = False
        '
        'pnlFilter
        '
        Me.pnlFilter.Controls.Add(Me.lblFrom)
        Me.pnlFilter.Controls.Add(Me.dtpFrom)
        Me.pnlFilter.Controls.Add(Me.lblTo)
        Me.pnlFilter.Controls.Add(Me.dtpTo)
        Me.pnlFilter.Controls.Add(Me.lblExt)
        Me.pnlFilter.Controls.Add(Me.cmbExt)
        Me.pnlFilter.Controls.Add(Me.chkCheckedOnly)
        Me.pnlFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.Size = New System.Drawing.Size(580, 28)
        Me.pnlFilter.TabIndex = 2
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(4, 7)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Text = "更新日"
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFrom.Location = New System.Drawing.Point(50, 3)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.ShowCheckBox = True
        Me.dtpFrom.Size = New System.Drawing.Size(120, 19)
        Me.dtpFrom.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(174, 7)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Text = "～"
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpTo.Location = New System.Drawing.Point(194, 3)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.ShowCheckBox = True
        Me.dtpTo.Size = New System.Drawing.Size(120, 19)
        Me.dtpTo.TabIndex = 1
        '
        'lblExt
        '
        Me.lblExt.AutoSize = True
        Me.lblExt.Location = New System.Drawing.Point(324, 7)
        Me.lblExt.Name = "lblExt"
        Me.lblExt.Text = "拡張子"
        '
        'cmbExt
        '
        Me.cmbExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExt.Location = New System.Drawing.Point(370, 3)
        Me.cmbExt.Name = "cmbExt"
        Me.cmbExt.Size = New System.Drawing.Size(80, 20)
        Me.cmbExt.TabIndex = 2
        '
        'chkCheckedOnly
        '
        Me.chkCheckedOnly.AutoSize = True
        Me.chkCheckedOnly.Location = New System.Drawing.Point(460, 5)
        Me.chkCheckedOnly.Name = "chkCheckedOnly"
        Me.chkCheckedOnly.TabIndex = 3
        Me.chkCheckedOnly.Text = "チェックのみ"
        Me.chkCheckedOnly.UseVisualStyleBackColor = True
        '
        'docLog
        '
        Me.docLog.Controls.Add(Me.txtLog)
        Me.txtLog.BringToFront()
        Me.docLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docLog.MaxBtn = True
        Me.docLog.MinBtn = True
        Me.docLog.Name = "docLog"
        Me.docLog.SaveBtn = True
        Me.docLog.Title = "ログ"
        Me.docLog.TopLeft = False
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.TabIndex = 0
        Me.txtLog.WordWrap = False
        '
        'bgwSeek
        '
        Me.bgwSeek.WorkerReportsProgress = True
        Me.bgwSeek.WorkerSupportsCancellation = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.splLog)
        Me.Controls.Add(Me.stsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "探索"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        Me.splLog.Panel1.ResumeLayout(False)
        Me.splLog.Panel2.ResumeLayout(False)
        Me.splLog.ResumeLayout(False)
        Me.splFolder.Panel1.ResumeLayout(False)
        Me.splFolder.Panel2.ResumeLayout(False)
        Me.splFolder.ResumeLayout(False)
        Me.docFolder.ResumeLayout(False)
        Me.docFile.ResumeLayout(False)
        Me.pnlFile.ResumeLayout(False)
        Me.pnlFilter.ResumeLayout(False)
        Me.pnlFilter.PerformLayout()
        Me.docLog.ResumeLayout(False)
        Me.docLog.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatusBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThumbnail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents lblSeekTitle As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSeek As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents splLog As System.Windows.Forms.SplitContainer
    Friend WithEvents splFolder As System.Windows.Forms.SplitContainer
    Friend WithEvents docFolder As Tansaku.DocForm
    Friend WithEvents lstFolder As System.Windows.Forms.ListBox
    Friend WithEvents docFile As Tansaku.DocForm
    Friend WithEvents pnlFile As System.Windows.Forms.Panel
    Friend WithEvents lvwFile As System.Windows.Forms.ListView
    Friend WithEvents clmPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmType As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmWriteDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents imlIcon As System.Windows.Forms.ImageList
    Friend WithEvents flpThumbnail As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlFilter As System.Windows.Forms.Panel
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblExt As System.Windows.Forms.Label
    Friend WithEvents cmbExt As System.Windows.Forms.ComboBox
    Friend WithEvents chkCheckedOnly As System.Windows.Forms.CheckBox
    Friend WithEvents docLog As Tansaku.DocForm
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents tmrSeek As System.Windows.Forms.Timer
    Friend WithEvents bgwSeek As System.ComponentModel.BackgroundWorker

End Class
