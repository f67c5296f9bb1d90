<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EncryptionOptionsForm2
    Inherits BaseUserControl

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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdbHex As System.Windows.Forms.RadioButton
    Friend WithEvents rdbKeyword As System.Windows.Forms.RadioButton
    Friend WithEvents chkClearEncrypt As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEncryptFile As System.Windows.Forms.TextBox
    Friend WithEvents rdbNotInclude As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInclude As System.Windows.Forms.RadioButton
    Friend WithEvents txtEncryptKey As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCreateEncrypt As System.Windows.Forms.Button
    Friend WithEvents chkScrambleFile As System.Windows.Forms.CheckBox
    Friend WithEvents txtTempFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdbNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbNotEncrypt As System.Windows.Forms.RadioButton
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnClearEncryptFile As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdbNormal = New System.Windows.Forms.RadioButton()
        Me.rdbNotEncrypt = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEncryptKey = New System.Windows.Forms.TextBox()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.btnCreateEncrypt = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdbHex = New System.Windows.Forms.RadioButton()
        Me.rdbKeyword = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEncryptFile = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnClearEncryptFile = New System.Windows.Forms.Button()
        Me.rdbInclude = New System.Windows.Forms.RadioButton()
        Me.rdbNotInclude = New System.Windows.Forms.RadioButton()
        Me.chkClearEncrypt = New System.Windows.Forms.CheckBox()
        Me.chkScrambleFile = New System.Windows.Forms.CheckBox()
        Me.txtTempFolder = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdbNormal と rdbNotEncrypt、Panel1 の二つ、GroupBox1 の二つはそれぞれ別のグループです。
        '
        Me.rdbNormal.Location = New System.Drawing.Point(16, 2)
        Me.rdbNormal.Size = New System.Drawing.Size(200, 20)
        Me.rdbNormal.Checked = True
        Me.rdbNormal.Name = "rdbNormal"
        Me.rdbNotEncrypt.Location = New System.Drawing.Point(232, 2)
        Me.rdbNotEncrypt.Size = New System.Drawing.Size(200, 20)
        Me.rdbNotEncrypt.Name = "rdbNotEncrypt"
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.Name = "Label1"
        Me.txtEncryptKey.Location = New System.Drawing.Point(110, 14)
        Me.txtEncryptKey.Size = New System.Drawing.Size(130, 20)
        Me.txtEncryptKey.Name = "txtEncryptKey"
        Me.btnGenerate.Location = New System.Drawing.Point(246, 12)
        Me.btnGenerate.Size = New System.Drawing.Size(80, 24)
        Me.btnGenerate.Text = "Generate"
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnCreateEncrypt.Location = New System.Drawing.Point(332, 12)
        Me.btnCreateEncrypt.Size = New System.Drawing.Size(100, 24)
        Me.btnCreateEncrypt.Name = "btnCreateEncrypt"
        Me.rdbHex.Location = New System.Drawing.Point(0, 0)
        Me.rdbHex.Size = New System.Drawing.Size(150, 20)
        Me.rdbHex.Name = "rdbHex"
        Me.rdbKeyword.Location = New System.Drawing.Point(160, 0)
        Me.rdbKeyword.Size = New System.Drawing.Size(150, 20)
        Me.rdbKeyword.Name = "rdbKeyword"
        Me.Panel1.Controls.Add(Me.rdbHex)
        Me.Panel1.Controls.Add(Me.rdbKeyword)
        Me.Panel1.Location = New System.Drawing.Point(110, 38)
        Me.Panel1.Size = New System.Drawing.Size(320, 22)
        Me.Panel1.Name = "Panel1"
        Me.Label2.Location = New System.Drawing.Point(8, 66)
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.Name = "Label2"
        Me.txtEncryptFile.Location = New System.Drawing.Point(110, 64)
        Me.txtEncryptFile.Size = New System.Drawing.Size(216, 20)
        Me.txtEncryptFile.Name = "txtEncryptFile"
        Me.Button2.Location = New System.Drawing.Point(332, 62)
        Me.Button2.Size = New System.Drawing.Size(50, 24)
        Me.Button2.Name = "Button2"
        Me.btnClearEncryptFile.Location = New System.Drawing.Point(386, 62)
        Me.btnClearEncryptFile.Size = New System.Drawing.Size(46, 24)
        Me.btnClearEncryptFile.Text = "Clear"
        Me.btnClearEncryptFile.Enabled = False
        Me.btnClearEncryptFile.Name = "btnClearEncryptFile"
        Me.rdbInclude.Location = New System.Drawing.Point(110, 90)
        Me.rdbInclude.Size = New System.Drawing.Size(150, 20)
        Me.rdbInclude.Name = "rdbInclude"
        Me.rdbNotInclude.Location = New System.Drawing.Point(270, 90)
        Me.rdbNotInclude.Size = New System.Drawing.Size(150, 20)
        Me.rdbNotInclude.Name = "rdbNotInclude"
        Me.chkClearEncrypt.Location = New System.Drawing.Point(8, 114)
        Me.chkClearEncrypt.Size = New System.Drawing.Size(420, 20)
        Me.chkClearEncrypt.Name = "chkClearEncrypt"
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtEncryptKey)
        Me.GroupBox1.Controls.Add(Me.btnGenerate)
        Me.GroupBox1.Controls.Add(Me.btnCreateEncrypt)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtEncryptFile)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.btnClearEncryptFile)
        Me.GroupBox1.Controls.Add(Me.rdbInclude)
        Me.GroupBox1.Controls.Add(Me.rdbNotInclude)
        Me.GroupBox1.Controls.Add(Me.chkClearEncrypt)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox1.Size = New System.Drawing.Size(440, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.chkScrambleFile.Location = New System.Drawing.Point(16, 170)
        Me.chkScrambleFile.Size = New System.Drawing.Size(420, 20)
        Me.chkScrambleFile.Name = "chkScrambleFile"
        Me.txtTempFolder.Location = New System.Drawing.Point(16, 194)
        Me.txtTempFolder.Size = New System.Drawing.Size(260, 20)
        Me.txtTempFolder.Name = "txtTempFolder"
        Me.Button1.Location = New System.Drawing.Point(282, 192)
        Me.Button1.Size = New System.Drawing.Size(70, 24)
        Me.Button1.Name = "Button1"
        Me.Label3.Location = New System.Drawing.Point(358, 196)
        Me.Label3.Size = New System.Drawing.Size(90, 18)
        Me.Label3.Name = "Label3"
        Me.Controls.Add(Me.rdbNormal)
        Me.Controls.Add(Me.rdbNotEncrypt)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkScrambleFile)
        Me.Controls.Add(Me.txtTempFolder)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "EncryptionOptionsForm2"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
