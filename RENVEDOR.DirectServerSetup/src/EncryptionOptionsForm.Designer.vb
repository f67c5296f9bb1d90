<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EncryptionOptionsForm
    Inherits BaseUserControl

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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCreateEncrypt As System.Windows.Forms.Button
    Friend WithEvents txtEncryptKey As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rdbNotInclude As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInclude As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtEncryptFile As System.Windows.Forms.TextBox
    Friend WithEvents chkClearEncrypt As System.Windows.Forms.CheckBox
    Friend WithEvents rdbNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbNotEncrypt As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdbHex As System.Windows.Forms.RadioButton
    Friend WithEvents rdbKeyword As System.Windows.Forms.RadioButton
    Friend WithEvents btnGenerate As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbNotEncrypt = New System.Windows.Forms.RadioButton()
        Me.rdbNormal = New System.Windows.Forms.RadioButton()
        Me.rdbInclude = New System.Windows.Forms.RadioButton()
        Me.rdbNotInclude = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEncryptKey = New System.Windows.Forms.TextBox()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.btnCreateEncrypt = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdbHex = New System.Windows.Forms.RadioButton()
        Me.rdbKeyword = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEncryptFile = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkClearEncrypt = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'The four encryption modes are one group in GroupBox1.
        '
        Me.rdbNotEncrypt.Location = New System.Drawing.Point(12, 16)
        Me.rdbNotEncrypt.Size = New System.Drawing.Size(200, 20)
        Me.rdbNotEncrypt.Checked = True
        Me.rdbNotEncrypt.Name = "rdbNotEncrypt"
        Me.rdbNormal.Location = New System.Drawing.Point(220, 16)
        Me.rdbNormal.Size = New System.Drawing.Size(200, 20)
        Me.rdbNormal.Name = "rdbNormal"
        Me.rdbInclude.Location = New System.Drawing.Point(12, 38)
        Me.rdbInclude.Size = New System.Drawing.Size(200, 20)
        Me.rdbInclude.Name = "rdbInclude"
        Me.rdbNotInclude.Location = New System.Drawing.Point(220, 38)
        Me.rdbNotInclude.Size = New System.Drawing.Size(200, 20)
        Me.rdbNotInclude.Name = "rdbNotInclude"
        Me.GroupBox1.Controls.Add(Me.rdbNotEncrypt)
        Me.GroupBox1.Controls.Add(Me.rdbNormal)
        Me.GroupBox1.Controls.Add(Me.rdbInclude)
        Me.GroupBox1.Controls.Add(Me.rdbNotInclude)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(440, 64)
        Me.GroupBox1.Text = "Encryption"
        Me.GroupBox1.Name = "GroupBox1"
        Me.Label1.Location = New System.Drawing.Point(8, 76)
        Me.Label1.Size = New System.Drawing.Size(440, 18)
        Me.Label1.Name = "Label1"
        Me.txtEncryptKey.Location = New System.Drawing.Point(8, 96)
        Me.txtEncryptKey.Size = New System.Drawing.Size(244, 20)
        Me.txtEncryptKey.Name = "txtEncryptKey"
        Me.btnGenerate.Location = New System.Drawing.Point(258, 94)
        Me.btnGenerate.Size = New System.Drawing.Size(90, 24)
        Me.btnGenerate.Text = "Generate"
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnCreateEncrypt.Location = New System.Drawing.Point(354, 94)
        Me.btnCreateEncrypt.Size = New System.Drawing.Size(94, 24)
        Me.btnCreateEncrypt.Name = "btnCreateEncrypt"
        Me.rdbHex.Location = New System.Drawing.Point(0, 0)
        Me.rdbHex.Size = New System.Drawing.Size(200, 20)
        Me.rdbHex.Checked = True
        Me.rdbHex.Name = "rdbHex"
        Me.rdbKeyword.Location = New System.Drawing.Point(210, 0)
        Me.rdbKeyword.Size = New System.Drawing.Size(200, 20)
        Me.rdbKeyword.Name = "rdbKeyword"
        Me.Panel1.Controls.Add(Me.rdbHex)
        Me.Panel1.Controls.Add(Me.rdbKeyword)
        Me.Panel1.Location = New System.Drawing.Point(20, 122)
        Me.Panel1.Size = New System.Drawing.Size(420, 22)
        Me.Panel1.Name = "Panel1"
        Me.Label2.Location = New System.Drawing.Point(8, 150)
        Me.Label2.Size = New System.Drawing.Size(440, 18)
        Me.Label2.Name = "Label2"
        Me.txtEncryptFile.Location = New System.Drawing.Point(8, 170)
        Me.txtEncryptFile.Size = New System.Drawing.Size(340, 20)
        Me.txtEncryptFile.Name = "txtEncryptFile"
        Me.Button1.Location = New System.Drawing.Point(354, 168)
        Me.Button1.Size = New System.Drawing.Size(94, 24)
        Me.Button1.Name = "Button1"
        Me.chkClearEncrypt.Location = New System.Drawing.Point(8, 198)
        Me.chkClearEncrypt.Size = New System.Drawing.Size(440, 22)
        Me.chkClearEncrypt.Name = "chkClearEncrypt"
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEncryptKey)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.btnCreateEncrypt)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEncryptFile)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkClearEncrypt)
        Me.Name = "EncryptionOptionsForm"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
