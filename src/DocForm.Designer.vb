<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocForm
    Inherits System.Windows.Forms.Panel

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocForm))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblText = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnMin = New System.Windows.Forms.Button
        Me.btnMax = New System.Windows.Forms.Button
        Me.txtDummy = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblText)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnMin)
        Me.Panel1.Controls.Add(Me.btnMax)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 15)
        Me.Panel1.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.SteelBlue
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblText.ForeColor = System.Drawing.Color.Transparent
        Me.lblText.Location = New System.Drawing.Point(15, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(284, 15)
        Me.lblText.TabIndex = 7
        Me.lblText.Text = "ログ"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Transparent
        Me.btnSave.ImageIndex = 2
        Me.btnSave.ImageList = Me.imgList
        Me.btnSave.Location = New System.Drawing.Point(0, 0)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(15, 15)
        Me.btnSave.TabIndex = 6
        Me.btnSave.TabStop = False
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "min.bmp")
        Me.imgList.Images.SetKeyName(1, "max.bmp")
        Me.imgList.Images.SetKeyName(2, "save.bmp")
        '
        'btnMin
        '
        Me.btnMin.BackColor = System.Drawing.Color.SteelBlue
        Me.btnMin.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMin.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnMin.ForeColor = System.Drawing.Color.Transparent
        Me.btnMin.ImageIndex = 0
        Me.btnMin.ImageList = Me.imgList
        Me.btnMin.Location = New System.Drawing.Point(299, 0)
        Me.btnMin.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMin.Name = "btnMin"
        Me.btnMin.Size = New System.Drawing.Size(15, 15)
        Me.btnMin.TabIndex = 8
        Me.btnMin.TabStop = False
        Me.btnMin.UseVisualStyleBackColor = False
        '
        'btnMax
        '
        Me.btnMax.BackColor = System.Drawing.Color.SteelBlue
        Me.btnMax.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMax.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMax.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(128, Byte))
        Me.btnMax.ForeColor = System.Drawing.Color.Transparent
        Me.btnMax.ImageIndex = 1
        Me.btnMax.ImageList = Me.imgList
        Me.btnMax.Location = New System.Drawing.Point(314, 0)
        Me.btnMax.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Size = New System.Drawing.Size(15, 15)
        Me.btnMax.TabIndex = 6
        Me.btnMax.TabStop = False
        Me.btnMax.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMax.UseVisualStyleBackColor = False
        '
        'txtDummy
        '
        Me.txtDummy.Location = New System.Drawing.Point(-100, -100)
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.Size = New System.Drawing.Size(100, 19)
        Me.txtDummy.TabIndex = 1
        '
        'DocForm
        '
        Me.Controls.Add(Me.txtDummy)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(329, 275)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnMax As System.Windows.Forms.Button
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnMin As System.Windows.Forms.Button
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents txtDummy As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button

End Class
