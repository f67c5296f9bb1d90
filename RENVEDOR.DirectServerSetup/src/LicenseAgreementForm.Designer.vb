<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseAgreementForm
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
    Friend WithEvents rtxDocument As System.Windows.Forms.RichTextBox
    Friend WithEvents rdbNotAgree As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAgree As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtxDocument = New System.Windows.Forms.RichTextBox()
        Me.rdbAgree = New System.Windows.Forms.RadioButton()
        Me.rdbNotAgree = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        Me.rtxDocument.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxDocument.ReadOnly = True
        Me.rtxDocument.TabIndex = 0
        Me.rtxDocument.Name = "rtxDocument"
        Me.GroupBox1.Controls.Add(Me.rtxDocument)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(440, 150)
        Me.GroupBox1.Name = "GroupBox1"
        Me.rdbAgree.Location = New System.Drawing.Point(24, 158)
        Me.rdbAgree.Size = New System.Drawing.Size(200, 22)
        Me.rdbAgree.TabIndex = 1
        Me.rdbAgree.Name = "rdbAgree"
        Me.rdbNotAgree.Location = New System.Drawing.Point(232, 158)
        Me.rdbNotAgree.Size = New System.Drawing.Size(200, 22)
        Me.rdbNotAgree.TabIndex = 2
        Me.rdbNotAgree.Checked = True
        Me.rdbNotAgree.Name = "rdbNotAgree"
        Me.Label1.Location = New System.Drawing.Point(8, 190)
        Me.Label1.Size = New System.Drawing.Size(80, 18)
        Me.Label1.Name = "Label1"
        Me.txtFilePath.Location = New System.Drawing.Point(92, 188)
        Me.txtFilePath.Size = New System.Drawing.Size(316, 20)
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.TabIndex = 3
        Me.txtFilePath.Name = "txtFilePath"
        Me.Button1.Location = New System.Drawing.Point(414, 186)
        Me.Button1.Size = New System.Drawing.Size(34, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "..."
        Me.Button1.Name = "Button1"
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rdbAgree)
        Me.Controls.Add(Me.rdbNotAgree)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.Button1)
        Me.Name = "LicenseAgreementForm"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.GroupBox1.ResumeLayout(True)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
