<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModeSelectForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect2 As System.Windows.Forms.Button
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelect1 As System.Windows.Forms.Button
    Friend WithEvents rdbMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbMode1 = New System.Windows.Forms.RadioButton()
        Me.rdbMode2 = New System.Windows.Forms.RadioButton()
        Me.rdbMode3 = New System.Windows.Forms.RadioButton()
        Me.btnSelect2 = New System.Windows.Forms.Button()
        Me.btnSelect1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(56, 12)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.Size = New System.Drawing.Size(360, 72)
        Me.txtMessage.TabStop = False
        '
        'picInfo
        '
        Me.picInfo.Location = New System.Drawing.Point(12, 12)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(32, 32)
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescription.Location = New System.Drawing.Point(12, 92)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(404, 20)
        Me.txtDescription.TabStop = False
        '
        'GroupBox1: rdbMode1 leaves room for the message image
        '
        Me.GroupBox1.Controls.Add(Me.rdbMode1)
        Me.GroupBox1.Controls.Add(Me.rdbMode2)
        Me.GroupBox1.Controls.Add(Me.rdbMode3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 116)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(404, 124)
        Me.rdbMode1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdbMode1.Location = New System.Drawing.Point(16, 18)
        Me.rdbMode1.Name = "rdbMode1"
        Me.rdbMode1.Size = New System.Drawing.Size(380, 40)
        Me.rdbMode1.TabIndex = 0
        Me.rdbMode1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdbMode2.Location = New System.Drawing.Point(16, 62)
        Me.rdbMode2.Name = "rdbMode2"
        Me.rdbMode2.Size = New System.Drawing.Size(380, 24)
        Me.rdbMode2.TabIndex = 1
        Me.rdbMode3.Location = New System.Drawing.Point(16, 90)
        Me.rdbMode3.Name = "rdbMode3"
        Me.rdbMode3.Size = New System.Drawing.Size(380, 24)
        Me.rdbMode3.TabIndex = 2
        Me.rdbMode3.Visible = False
        '
        'btnSelect2 (OK), btnSelect1 (Cancel)
        '
        Me.btnSelect2.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect2.Location = New System.Drawing.Point(236, 250)
        Me.btnSelect2.Name = "btnSelect2"
        Me.btnSelect2.Size = New System.Drawing.Size(84, 24)
        Me.btnSelect2.TabIndex = 1
        Me.btnSelect1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSelect1.Location = New System.Drawing.Point(332, 250)
        Me.btnSelect1.Name = "btnSelect1"
        Me.btnSelect1.Size = New System.Drawing.Size(84, 24)
        Me.btnSelect1.TabIndex = 2
        '
        'ModeSelectForm
        '
        Me.AcceptButton = Me.btnSelect2
        Me.CancelButton = Me.btnSelect1
        Me.ClientSize = New System.Drawing.Size(428, 286)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.picInfo)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSelect2)
        Me.Controls.Add(Me.btnSelect1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModeSelectForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
