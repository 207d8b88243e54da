<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThumbnailBox
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.lblName = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.picThumb = New System.Windows.Forms.PictureBox
        CType(Me.picThumb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(10, 10)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 12)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(10, 27)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(26, 12)
        Me.lblSize.TabIndex = 2
        Me.lblSize.Text = "Size"
        '
        'picThumb
        '
        Me.picThumb.Location = New System.Drawing.Point(10, 44)
        Me.picThumb.Name = "picThumb"
        Me.picThumb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picThumb.TabIndex = 3
        Me.picThumb.TabStop = False
        '
        'ThumbnailBox
        '
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.picThumb)
        Me.Name = "ThumbnailBox"
        CType(Me.picThumb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents picThumb As System.Windows.Forms.PictureBox

End Class
