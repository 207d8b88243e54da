<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lstTopFolder = New System.Windows.Forms.ListBox
        Me.btnAddTopFolder = New System.Windows.Forms.Button
        Me.btnDeleteTopFolder = New System.Windows.Forms.Button
        Me.grpTofFolderList = New System.Windows.Forms.GroupBox
        Me.grpExclusion = New System.Windows.Forms.GroupBox
        Me.lstExclusion = New System.Windows.Forms.ListBox
        Me.btnAddExclusion = New System.Windows.Forms.Button
        Me.btnDeleteExclusion = New System.Windows.Forms.Button
        Me.grpExtList = New System.Windows.Forms.GroupBox
        Me.txtExtList = New System.Windows.Forms.TextBox
        Me.grpSeek = New System.Windows.Forms.GroupBox
        Me.chkSeekAuto = New System.Windows.Forms.CheckBox
        Me.chkSeekStartup = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.numSeekInterval = New System.Windows.Forms.NumericUpDown
        Me.grpTofFolderList.SuspendLayout()
        Me.grpExclusion.SuspendLayout()
        Me.grpExtList.SuspendLayout()
        Me.grpSeek.SuspendLayout()
        CType(Me.numSeekInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(10, 394)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(118, 28)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "設定"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(134, 394)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 28)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lstTopFolder
        '
        Me.lstTopFolder.AllowDrop = True
        Me.lstTopFolder.FormattingEnabled = True
        Me.lstTopFolder.ItemHeight = 12
        Me.lstTopFolder.Location = New System.Drawing.Point(10, 22)
        Me.lstTopFolder.Name = "lstTopFolder"
        Me.lstTopFolder.Size = New System.Drawing.Size(500, 100)
        Me.lstTopFolder.TabIndex = 0
        '
        'btnAddTopFolder
        '
        Me.btnAddTopFolder.Location = New System.Drawing.Point(520, 24)
        Me.btnAddTopFolder.Name = "btnAddTopFolder"
        Me.btnAddTopFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTopFolder.TabIndex = 1
        Me.btnAddTopFolder.Text = "追加..."
        Me.btnAddTopFolder.UseVisualStyleBackColor = True
        '
        'btnDeleteTopFolder
        '
        Me.btnDeleteTopFolder.Location = New System.Drawing.Point(520, 50)
        Me.btnDeleteTopFolder.Name = "btnDeleteTopFolder"
        Me.btnDeleteTopFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteTopFolder.TabIndex = 2
        Me.btnDeleteTopFolder.Text = "削除"
        Me.btnDeleteTopFolder.UseVisualStyleBackColor = True
        '
        'grpTofFolderList
        '
        Me.grpTofFolderList.Controls.Add(Me.lstTopFolder)
        Me.grpTofFolderList.Controls.Add(Me.btnAddTopFolder)
        Me.grpTofFolderList.Controls.Add(Me.btnDeleteTopFolder)
        Me.grpTofFolderList.Location = New System.Drawing.Point(10, 10)
        Me.grpTofFolderList.Name = "grpTofFolderList"
        Me.grpTofFolderList.Size = New System.Drawing.Size(605, 132)
        Me.grpTofFolderList.TabIndex = 0
        Me.grpTofFolderList.TabStop = False
        Me.grpTofFolderList.Text = "探索するフォルダの設定"
        '
        'grpExclusion
        '
        Me.grpExclusion.Controls.Add(Me.lstExclusion)
        Me.grpExclusion.Controls.Add(Me.btnAddExclusion)
        Me.grpExclusion.Controls.Add(Me.btnDeleteExclusion)
        Me.grpExclusion.Location = New System.Drawing.Point(10, 150)
        Me.grpExclusion.Name = "grpExclusion"
        Me.grpExclusion.Size = New System.Drawing.Size(605, 132)
        Me.grpExclusion.TabIndex = 1
        Me.grpExclusion.TabStop = False
        Me.grpExclusion.Text = "探索対象から除外するフォルダの設定"
        '
        'lstExclusion
        '
        Me.lstExclusion.AllowDrop = True
        Me.lstExclusion.FormattingEnabled = True
        Me.lstExclusion.ItemHeight = 12
        Me.lstExclusion.Location = New System.Drawing.Point(10, 22)
        Me.lstExclusion.Name = "lstExclusion"
        Me.lstExclusion.Size = New System.Drawing.Size(500, 100)
        Me.lstExclusion.TabIndex = 0
        '
        'btnAddExclusion
        '
        Me.btnAddExclusion.Location = New System.Drawing.Point(520, 24)
        Me.btnAddExclusion.Name = "btnAddExclusion"
        Me.btnAddExclusion.Size = New System.Drawing.Size(75, 23)
        Me.btnAddExclusion.TabIndex = 1
        Me.btnAddExclusion.Text = "追加..."
        Me.btnAddExclusion.UseVisualStyleBackColor = True
        '
        'btnDeleteExclusion
        '
        Me.btnDeleteExclusion.Location = New System.Drawing.Point(520, 50)
        Me.btnDeleteExclusion.Name = "btnDeleteExclusion"
        Me.btnDeleteExclusion.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteExclusion.TabIndex = 2
        Me.btnDeleteExclusion.Text = "削除"
        Me.btnDeleteExclusion.UseVisualStyleBackColor = True
        '
        'grpExtList
        '
        Me.grpExtList.Controls.Add(Me.txtExtList)
        Me.grpExtList.Location = New System.Drawing.Point(10, 290)
        Me.grpExtList.Name = "grpExtList"
        Me.grpExtList.Size = New System.Drawing.Size(220, 92)
        Me.grpExtList.TabIndex = 2
        Me.grpExtList.TabStop = False
        Me.grpExtList.Text = "探索対象のファイル拡張子"
        '
        'txtExtList
        '
        Me.txtExtList.Location = New System.Drawing.Point(10, 22)
        Me.txtExtList.Multiline = True
        Me.txtExtList.Name = "txtExtList"
        Me.txtExtList.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExtList.Size = New System.Drawing.Size(200, 60)
        Me.txtExtList.TabIndex = 0
        '
        'grpSeek
        '
        Me.grpSeek.Controls.Add(Me.chkSeekAuto)
        Me.grpSeek.Controls.Add(Me.chkSeekStartup)
        Me.grpSeek.Controls.Add(Me.Label1)
        Me.grpSeek.Controls.Add(Me.numSeekInterval)
        Me.grpSeek.Location = New System.Drawing.Point(240, 290)
        Me.grpSeek.Name = "grpSeek"
        Me.grpSeek.Size = New System.Drawing.Size(375, 92)
        Me.grpSeek.TabIndex = 3
        Me.grpSeek.TabStop = False
        Me.grpSeek.Text = "探索の自動実行"
        '
        'chkSeekAuto
        '
        Me.chkSeekAuto.AutoSize = True
        Me.chkSeekAuto.Location = New System.Drawing.Point(10, 48)
        Me.chkSeekAuto.Name = "chkSeekAuto"
        Me.chkSeekAuto.Size = New System.Drawing.Size(112, 16)
        Me.chkSeekAuto.TabIndex = 1
        Me.chkSeekAuto.Text = "定期的に探索する"
        Me.chkSeekAuto.UseVisualStyleBackColor = True
        '
        'chkSeekStartup
        '
        Me.chkSeekStartup.AutoSize = True
        Me.chkSeekStartup.Location = New System.Drawing.Point(10, 24)
        Me.chkSeekStartup.Name = "chkSeekStartup"
        Me.chkSeekStartup.Size = New System.Drawing.Size(167, 16)
        Me.chkSeekStartup.TabIndex = 0
        Me.chkSeekStartup.Text = "起動時にディスク内を探索する"
        Me.chkSeekStartup.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(151, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "実行間隔(分)"
        '
        'numSeekInterval
        '
        Me.numSeekInterval.Location = New System.Drawing.Point(226, 45)
        Me.numSeekInterval.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numSeekInterval.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numSeekInterval.Name = "numSeekInterval"
        Me.numSeekInterval.Size = New System.Drawing.Size(71, 19)
        Me.numSeekInterval.TabIndex = 3
        Me.numSeekInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSeekInterval.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 433)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpSeek)
        Me.Controls.Add(Me.grpExtList)
        Me.Controls.Add(Me.grpExclusion)
        Me.Controls.Add(Me.grpTofFolderList)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ユーザー設定"
        Me.grpTofFolderList.ResumeLayout(False)
        Me.grpExclusion.ResumeLayout(False)
        Me.grpExtList.ResumeLayout(False)
        Me.grpExtList.PerformLayout()
        Me.grpSeek.ResumeLayout(False)
        Me.grpSeek.PerformLayout()
        CType(Me.numSeekInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstTopFolder As System.Windows.Forms.ListBox
    Friend WithEvents btnAddTopFolder As System.Windows.Forms.Button
    Friend WithEvents btnDeleteTopFolder As System.Windows.Forms.Button
    Friend WithEvents grpTofFolderList As System.Windows.Forms.GroupBox
    Friend WithEvents grpExclusion As System.Windows.Forms.GroupBox
    Friend WithEvents lstExclusion As System.Windows.Forms.ListBox
    Friend WithEvents btnAddExclusion As System.Windows.Forms.Button
    Friend WithEvents btnDeleteExclusion As System.Windows.Forms.Button
    Friend WithEvents grpExtList As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtList As System.Windows.Forms.TextBox
    Friend WithEvents grpSeek As System.Windows.Forms.GroupBox
    Friend WithEvents numSeekInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSeekAuto As System.Windows.Forms.CheckBox
    Friend WithEvents chkSeekStartup As System.Windows.Forms.CheckBox

End Class
