<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageDialog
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
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.btnSelect2 = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.PictureBox
        Me.btnSelect1 = New System.Windows.Forms.Button
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(62, 12)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.Size = New System.Drawing.Size(300, 80)
        Me.txtMessage.TabStop = False
        '
        'btnSelect2
        '
        Me.btnSelect2.Location = New System.Drawing.Point(272, 104)
        Me.btnSelect2.Name = "btnSelect2"
        Me.btnSelect2.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect2.TabIndex = 1
        Me.btnSelect2.Visible = False
        '
        'imgIcon
        '
        Me.imgIcon.Location = New System.Drawing.Point(12, 12)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(32, 32)
        Me.imgIcon.TabStop = False
        '
        'btnSelect1
        '
        Me.btnSelect1.Location = New System.Drawing.Point(176, 104)
        Me.btnSelect1.Name = "btnSelect1"
        Me.btnSelect1.Size = New System.Drawing.Size(90, 26)
        Me.btnSelect1.TabIndex = 0
        Me.btnSelect1.Visible = False
        '
        'MessageDialog
        '
        Me.ClientSize = New System.Drawing.Size(374, 142)
        Me.Controls.Add(Me.btnSelect1)
        Me.Controls.Add(Me.imgIcon)
        Me.Controls.Add(Me.btnSelect2)
        Me.Controls.Add(Me.txtMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MessageDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect2 As System.Windows.Forms.Button
    Friend imgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelect1 As System.Windows.Forms.Button
End Class
