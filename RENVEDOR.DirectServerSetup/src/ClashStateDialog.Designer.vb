<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClashStateDialog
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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearClashState As System.Windows.Forms.Button
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents txtPossibleSolution As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtContent = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPossibleSolution = New System.Windows.Forms.TextBox()
        Me.btnClearClashState = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        Me.txtContent.Location = New System.Drawing.Point(6, 18)
        Me.txtContent.Size = New System.Drawing.Size(428, 72)
        Me.txtContent.Multiline = True
        Me.txtContent.ReadOnly = True
        Me.txtContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContent.Name = "txtContent"
        Me.GroupBox1.Controls.Add(Me.txtContent)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(440, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.txtPossibleSolution.Location = New System.Drawing.Point(6, 18)
        Me.txtPossibleSolution.Size = New System.Drawing.Size(428, 72)
        Me.txtPossibleSolution.Multiline = True
        Me.txtPossibleSolution.ReadOnly = True
        Me.txtPossibleSolution.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPossibleSolution.Name = "txtPossibleSolution"
        Me.GroupBox2.Controls.Add(Me.txtPossibleSolution)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 108)
        Me.GroupBox2.Size = New System.Drawing.Size(440, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.btnClearClashState.Location = New System.Drawing.Point(312, 210)
        Me.btnClearClashState.Size = New System.Drawing.Size(136, 24)
        Me.btnClearClashState.Name = "btnClearClashState"
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClearClashState)
        Me.Name = "ClashStateDialog"
        Me.Size = New System.Drawing.Size(456, 240)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
