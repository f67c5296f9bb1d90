<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatabasePathPanel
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDataBaseDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataBaseDirectory = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Size = New System.Drawing.Size(420, 20)
        Me.Label1.Name = "Label1"
        Me.txtDataBaseDirectory.Location = New System.Drawing.Point(24, 40)
        Me.txtDataBaseDirectory.Size = New System.Drawing.Size(380, 20)
        Me.txtDataBaseDirectory.TabIndex = 0
        Me.txtDataBaseDirectory.Name = "txtDataBaseDirectory"
        Me.Button1.Location = New System.Drawing.Point(410, 38)
        Me.Button1.Size = New System.Drawing.Size(34, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "..."
        Me.Button1.Name = "Button1"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDataBaseDirectory)
        Me.Controls.Add(Me.Button1)
        Me.Name = "DatabasePathPanel"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
