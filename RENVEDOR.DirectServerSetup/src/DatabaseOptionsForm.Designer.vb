<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatabaseOptionsForm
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDataBaseDirectory As System.Windows.Forms.TextBox
    Friend WithEvents txtTempFolder As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chkScrambleFile As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdbNone As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTowDoing As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDoing As System.Windows.Forms.RadioButton
    Friend WithEvents chkAutoRecovery As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataBaseDirectory = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTempFolder = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chkScrambleFile = New System.Windows.Forms.CheckBox()
        Me.chkAutoRecovery = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdbNone = New System.Windows.Forms.RadioButton()
        Me.rdbTowDoing = New System.Windows.Forms.RadioButton()
        Me.rdbDoing = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(24, 8)
        Me.Label1.Size = New System.Drawing.Size(420, 18)
        Me.Label1.Name = "Label1"
        Me.txtDataBaseDirectory.Location = New System.Drawing.Point(24, 28)
        Me.txtDataBaseDirectory.Size = New System.Drawing.Size(380, 20)
        Me.txtDataBaseDirectory.TabIndex = 0
        Me.txtDataBaseDirectory.Name = "txtDataBaseDirectory"
        Me.Button1.Location = New System.Drawing.Point(410, 26)
        Me.Button1.Size = New System.Drawing.Size(34, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "..."
        Me.Button1.Name = "Button1"
        Me.Label2.Location = New System.Drawing.Point(24, 56)
        Me.Label2.Size = New System.Drawing.Size(420, 18)
        Me.Label2.Name = "Label2"
        Me.txtTempFolder.Location = New System.Drawing.Point(24, 76)
        Me.txtTempFolder.Size = New System.Drawing.Size(380, 20)
        Me.txtTempFolder.TabIndex = 2
        Me.txtTempFolder.Name = "txtTempFolder"
        Me.Button2.Location = New System.Drawing.Point(410, 74)
        Me.Button2.Size = New System.Drawing.Size(34, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "..."
        Me.Button2.Name = "Button2"
        Me.chkScrambleFile.Location = New System.Drawing.Point(24, 104)
        Me.chkScrambleFile.Size = New System.Drawing.Size(420, 22)
        Me.chkScrambleFile.TabIndex = 4
        Me.chkScrambleFile.Name = "chkScrambleFile"
        Me.chkAutoRecovery.Location = New System.Drawing.Point(24, 128)
        Me.chkAutoRecovery.Size = New System.Drawing.Size(420, 22)
        Me.chkAutoRecovery.TabIndex = 5
        Me.chkAutoRecovery.Name = "chkAutoRecovery"
        Me.Label3.Location = New System.Drawing.Point(24, 156)
        Me.Label3.Size = New System.Drawing.Size(420, 18)
        Me.Label3.Name = "Label3"
        Me.rdbNone.Location = New System.Drawing.Point(40, 176)
        Me.rdbNone.Size = New System.Drawing.Size(130, 22)
        Me.rdbNone.TabIndex = 6
        Me.rdbNone.Checked = True
        Me.rdbNone.Name = "rdbNone"
        Me.rdbTowDoing.Location = New System.Drawing.Point(176, 176)
        Me.rdbTowDoing.Size = New System.Drawing.Size(130, 22)
        Me.rdbTowDoing.TabIndex = 7
        Me.rdbTowDoing.Name = "rdbTowDoing"
        Me.rdbDoing.Location = New System.Drawing.Point(312, 176)
        Me.rdbDoing.Size = New System.Drawing.Size(130, 22)
        Me.rdbDoing.TabIndex = 8
        Me.rdbDoing.Name = "rdbDoing"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDataBaseDirectory)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTempFolder)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.chkScrambleFile)
        Me.Controls.Add(Me.chkAutoRecovery)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rdbNone)
        Me.Controls.Add(Me.rdbTowDoing)
        Me.Controls.Add(Me.rdbDoing)
        Me.Name = "DatabaseOptionsForm"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
