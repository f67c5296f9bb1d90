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
End Class
