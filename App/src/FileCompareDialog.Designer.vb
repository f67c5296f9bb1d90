<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileCompareDialog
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSelect4 = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.PictureBox
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lblOldFileMessage = New System.Windows.Forms.Label
        Me.imgIconOldFile = New System.Windows.Forms.PictureBox
        Me.lblOldFileInfo = New System.Windows.Forms.Label
        Me.lblNewFileInfo = New System.Windows.Forms.Label
        Me.imgIconNewFile = New System.Windows.Forms.PictureBox
        Me.lblNewFileMessage = New System.Windows.Forms.Label
        Me.btnSelect3 = New System.Windows.Forms.Button
        Me.btnSelect2 = New System.Windows.Forms.Button
        Me.btnSelect1 = New System.Windows.Forms.Button
        Me.btnSelect5 = New System.Windows.Forms.Button
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIconOldFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIconNewFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgIcon
        '
        Me.imgIcon.Location = New System.Drawing.Point(12, 12)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(32, 32)
        Me.imgIcon.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(56, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(420, 34)
        Me.lblMessage.Text = "lblMessage"
        '
        'lblOldFileMessage
        '
        Me.lblOldFileMessage.Location = New System.Drawing.Point(12, 56)
        Me.lblOldFileMessage.Name = "lblOldFileMessage"
        Me.lblOldFileMessage.Size = New System.Drawing.Size(460, 16)
        Me.lblOldFileMessage.Text = "lblOldFileMessage"
        '
        'imgIconOldFile
        '
        Me.imgIconOldFile.Location = New System.Drawing.Point(24, 76)
        Me.imgIconOldFile.Name = "imgIconOldFile"
        Me.imgIconOldFile.Size = New System.Drawing.Size(32, 32)
        Me.imgIconOldFile.TabStop = False
        '
        'lblOldFileInfo
        '
        Me.lblOldFileInfo.Location = New System.Drawing.Point(64, 84)
        Me.lblOldFileInfo.Name = "lblOldFileInfo"
        Me.lblOldFileInfo.Size = New System.Drawing.Size(400, 16)
        Me.lblOldFileInfo.Text = "lblOldFileInfo"
        '
        'lblNewFileMessage
        '
        Me.lblNewFileMessage.Location = New System.Drawing.Point(12, 112)
        Me.lblNewFileMessage.Name = "lblNewFileMessage"
        Me.lblNewFileMessage.Size = New System.Drawing.Size(460, 16)
        Me.lblNewFileMessage.Text = "lblNewFileMessage"
        '
        'imgIconNewFile
        '
        Me.imgIconNewFile.Location = New System.Drawing.Point(24, 128)
        Me.imgIconNewFile.Name = "imgIconNewFile"
        Me.imgIconNewFile.Size = New System.Drawing.Size(32, 32)
        Me.imgIconNewFile.TabStop = False
        '
        'lblNewFileInfo
        '
        Me.lblNewFileInfo.Location = New System.Drawing.Point(64, 136)
        Me.lblNewFileInfo.Name = "lblNewFileInfo"
        Me.lblNewFileInfo.Size = New System.Drawing.Size(400, 16)
        Me.lblNewFileInfo.Text = "lblNewFileInfo"
        '
        'btnSelect1
        '
        Me.btnSelect1.Location = New System.Drawing.Point(12, 160)
        Me.btnSelect1.Name = "btnSelect1"
        Me.btnSelect1.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect1.TabIndex = 0
        Me.btnSelect1.Text = "btnSelect1"
        '
        'btnSelect2
        '
        Me.btnSelect2.Location = New System.Drawing.Point(106, 160)
        Me.btnSelect2.Name = "btnSelect2"
        Me.btnSelect2.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect2.TabIndex = 1
        Me.btnSelect2.Text = "btnSelect2"
        '
        'btnSelect3
        '
        Me.btnSelect3.Location = New System.Drawing.Point(200, 160)
        Me.btnSelect3.Name = "btnSelect3"
        Me.btnSelect3.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect3.TabIndex = 2
        Me.btnSelect3.Text = "btnSelect3"
        '
        'btnSelect4
        '
        Me.btnSelect4.Location = New System.Drawing.Point(294, 160)
        Me.btnSelect4.Name = "btnSelect4"
        Me.btnSelect4.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect4.TabIndex = 3
        Me.btnSelect4.Text = "btnSelect4"
        '
        'btnSelect5
        '
        Me.btnSelect5.Location = New System.Drawing.Point(388, 160)
        Me.btnSelect5.Name = "btnSelect5"
        Me.btnSelect5.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect5.TabIndex = 4
        Me.btnSelect5.Text = "btnSelect5"
        '
        'FileCompareDialog
        '
        Me.ClientSize = New System.Drawing.Size(490, 198)
        Me.Controls.Add(Me.btnSelect5)
        Me.Controls.Add(Me.btnSelect1)
        Me.Controls.Add(Me.btnSelect2)
        Me.Controls.Add(Me.btnSelect3)
        Me.Controls.Add(Me.lblNewFileMessage)
        Me.Controls.Add(Me.imgIconNewFile)
        Me.Controls.Add(Me.lblNewFileInfo)
        Me.Controls.Add(Me.lblOldFileInfo)
        Me.Controls.Add(Me.imgIconOldFile)
        Me.Controls.Add(Me.lblOldFileMessage)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.imgIcon)
        Me.Controls.Add(Me.btnSelect4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileCompareDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FileCompareDialog"
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIconOldFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIconNewFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnSelect4 As System.Windows.Forms.Button
    Friend imgIcon As System.Windows.Forms.PictureBox
    Friend lblMessage As System.Windows.Forms.Label
    Friend lblOldFileMessage As System.Windows.Forms.Label
    Friend imgIconOldFile As System.Windows.Forms.PictureBox
    Friend lblOldFileInfo As System.Windows.Forms.Label
    Friend lblNewFileInfo As System.Windows.Forms.Label
    Friend imgIconNewFile As System.Windows.Forms.PictureBox
    Friend lblNewFileMessage As System.Windows.Forms.Label
    Friend WithEvents btnSelect3 As System.Windows.Forms.Button
    Friend WithEvents btnSelect2 As System.Windows.Forms.Button
    Friend WithEvents btnSelect1 As System.Windows.Forms.Button
    Friend WithEvents btnSelect5 As System.Windows.Forms.Button
End Class
