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

End Class
