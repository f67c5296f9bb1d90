<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallTypePanel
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
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents lnkManual As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.lnkManual = New System.Windows.Forms.LinkLabel()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'RadioButton1 - RadioButton7 と lnkManual は OnLoad で表示します。
        '
        Me.RadioButton1.Location = New System.Drawing.Point(24, 12)
        Me.RadioButton1.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Visible = False
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton2.Location = New System.Drawing.Point(24, 36)
        Me.RadioButton2.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Visible = False
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton3.Location = New System.Drawing.Point(24, 60)
        Me.RadioButton3.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Visible = False
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton4.Location = New System.Drawing.Point(24, 84)
        Me.RadioButton4.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Visible = False
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton5.Location = New System.Drawing.Point(24, 108)
        Me.RadioButton5.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Visible = False
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton6.Location = New System.Drawing.Point(24, 132)
        Me.RadioButton6.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Visible = False
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton7.Location = New System.Drawing.Point(24, 156)
        Me.RadioButton7.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Visible = False
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton8.Location = New System.Drawing.Point(24, 180)
        Me.RadioButton8.Size = New System.Drawing.Size(420, 22)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.Name = "RadioButton8"
        Me.lnkManual.Location = New System.Drawing.Point(24, 212)
        Me.lnkManual.Size = New System.Drawing.Size(420, 18)
        Me.lnkManual.TabIndex = 8
        Me.lnkManual.Visible = False
        Me.lnkManual.Name = "lnkManual"
        '
        'InstallTypePanel
        '
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.RadioButton7)
        Me.Controls.Add(Me.RadioButton8)
        Me.Controls.Add(Me.lnkManual)
        Me.Name = "InstallTypePanel"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.ResumeLayout(False)
    End Sub
End Class
