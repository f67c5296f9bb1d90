<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NetworkSettingsForm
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
    Friend WithEvents txtDomain As FilteredTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkLocalNetwork As System.Windows.Forms.CheckBox
    Friend WithEvents chkInternet As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNetworkDivice As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

    Friend WithEvents Button1 As System.Windows.Forms.Button

    Friend WithEvents chkDnsAdd As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDnsUser As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDnsPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPort As FilteredTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbDsn As System.Windows.Forms.ComboBox


    Friend WithEvents chkPublicUPnPPort As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowWindowsFireWall As System.Windows.Forms.CheckBox
    Friend WithEvents rdbPublish As System.Windows.Forms.RadioButton
    Friend WithEvents rdbNotPublish As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdbPublish = New System.Windows.Forms.RadioButton()
        Me.rdbNotPublish = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDomain = New FilteredTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPort = New FilteredTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkLocalNetwork = New System.Windows.Forms.CheckBox()
        Me.chkInternet = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNetworkDivice = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkDnsAdd = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbDsn = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDnsUser = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDnsPassword = New System.Windows.Forms.TextBox()
        Me.chkPublicUPnPPort = New System.Windows.Forms.CheckBox()
        Me.chkAllowWindowsFireWall = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.rdbPublish.Location = New System.Drawing.Point(8, 4)
        Me.rdbPublish.Size = New System.Drawing.Size(220, 20)
        Me.rdbPublish.TabIndex = 0
        Me.rdbPublish.Name = "rdbPublish"
        Me.rdbNotPublish.Location = New System.Drawing.Point(232, 4)
        Me.rdbNotPublish.Size = New System.Drawing.Size(216, 20)
        Me.rdbNotPublish.TabIndex = 1
        Me.rdbNotPublish.Checked = True
        Me.rdbNotPublish.Name = "rdbNotPublish"
        Me.Label1.Location = New System.Drawing.Point(8, 30)
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.Name = "Label1"
        Me.txtDomain.Location = New System.Drawing.Point(110, 28)
        Me.txtDomain.Size = New System.Drawing.Size(200, 20)
        Me.txtDomain.TabIndex = 2
        Me.txtDomain.Name = "txtDomain"
        Me.Label7.Location = New System.Drawing.Point(316, 30)
        Me.Label7.Size = New System.Drawing.Size(50, 18)
        Me.Label7.Name = "Label7"
        Me.txtPort.Location = New System.Drawing.Point(370, 28)
        Me.txtPort.Size = New System.Drawing.Size(78, 20)
        Me.txtPort.TabIndex = 3
        Me.txtPort.MaxLength = 5
        Me.txtPort.Name = "txtPort"
        Me.Label4.Location = New System.Drawing.Point(8, 54)
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.Name = "Label4"
        Me.chkLocalNetwork.Location = New System.Drawing.Point(110, 52)
        Me.chkLocalNetwork.Size = New System.Drawing.Size(160, 20)
        Me.chkLocalNetwork.TabIndex = 4
        Me.chkLocalNetwork.Name = "chkLocalNetwork"
        Me.chkInternet.Location = New System.Drawing.Point(280, 52)
        Me.chkInternet.Size = New System.Drawing.Size(160, 20)
        Me.chkInternet.TabIndex = 5
        Me.chkInternet.Name = "chkInternet"
        Me.Label3.Location = New System.Drawing.Point(8, 78)
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.Name = "Label3"
        Me.txtNetworkDivice.Location = New System.Drawing.Point(110, 76)
        Me.txtNetworkDivice.Size = New System.Drawing.Size(250, 20)
        Me.txtNetworkDivice.TabIndex = 6
        Me.txtNetworkDivice.Name = "txtNetworkDivice"
        Me.Button1.Location = New System.Drawing.Point(366, 74)
        Me.Button1.Size = New System.Drawing.Size(82, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Name = "Button1"
        Me.chkDnsAdd.Location = New System.Drawing.Point(8, 100)
        Me.chkDnsAdd.Size = New System.Drawing.Size(300, 20)
        Me.chkDnsAdd.TabIndex = 8
        Me.chkDnsAdd.Name = "chkDnsAdd"
        Me.Label2.Location = New System.Drawing.Point(8, 126)
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.Name = "Label2"
        Me.cmbDsn.Location = New System.Drawing.Point(110, 124)
        Me.cmbDsn.Size = New System.Drawing.Size(200, 21)
        Me.cmbDsn.TabIndex = 9
        Me.cmbDsn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDsn.Name = "cmbDsn"
        Me.Label5.Location = New System.Drawing.Point(8, 152)
        Me.Label5.Size = New System.Drawing.Size(100, 18)
        Me.Label5.Name = "Label5"
        Me.txtDnsUser.Location = New System.Drawing.Point(110, 150)
        Me.txtDnsUser.Size = New System.Drawing.Size(120, 20)
        Me.txtDnsUser.TabIndex = 10
        Me.txtDnsUser.Name = "txtDnsUser"
        Me.Label6.Location = New System.Drawing.Point(236, 152)
        Me.Label6.Size = New System.Drawing.Size(90, 18)
        Me.Label6.Name = "Label6"
        Me.txtDnsPassword.Location = New System.Drawing.Point(328, 150)
        Me.txtDnsPassword.Size = New System.Drawing.Size(120, 20)
        Me.txtDnsPassword.TabIndex = 11
        Me.txtDnsPassword.UseSystemPasswordChar = True
        Me.txtDnsPassword.Name = "txtDnsPassword"
        Me.chkPublicUPnPPort.Location = New System.Drawing.Point(8, 174)
        Me.chkPublicUPnPPort.Size = New System.Drawing.Size(440, 20)
        Me.chkPublicUPnPPort.TabIndex = 12
        Me.chkPublicUPnPPort.Name = "chkPublicUPnPPort"
        Me.chkAllowWindowsFireWall.Location = New System.Drawing.Point(8, 196)
        Me.chkAllowWindowsFireWall.Size = New System.Drawing.Size(440, 20)
        Me.chkAllowWindowsFireWall.TabIndex = 13
        Me.chkAllowWindowsFireWall.Text = "Allow Windows Firewall"
        Me.chkAllowWindowsFireWall.Name = "chkAllowWindowsFireWall"
        Me.Controls.Add(Me.rdbPublish)
        Me.Controls.Add(Me.rdbNotPublish)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkLocalNetwork)
        Me.Controls.Add(Me.chkInternet)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNetworkDivice)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkDnsAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbDsn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDnsUser)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDnsPassword)
        Me.Controls.Add(Me.chkPublicUPnPPort)
        Me.Controls.Add(Me.chkAllowWindowsFireWall)
        Me.Name = "NetworkSettingsForm"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
