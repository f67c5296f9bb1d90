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

End Class
