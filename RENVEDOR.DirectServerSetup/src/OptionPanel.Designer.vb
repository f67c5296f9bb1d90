<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionPanel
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
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        Me.RadioButton1.Location = New System.Drawing.Point(24, 16)
        Me.RadioButton1.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton2.Location = New System.Drawing.Point(24, 44)
        Me.RadioButton2.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton3.Location = New System.Drawing.Point(24, 72)
        Me.RadioButton3.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Name = "RadioButton3"
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Name = "OptionPanel"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.ResumeLayout(False)
    End Sub
End Class
