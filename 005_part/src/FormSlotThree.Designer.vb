<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSlotThree
    Inherits System.Windows.Forms.Form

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSelect4 As System.Windows.Forms.Button
    Friend imgIcon As System.Windows.Forms.PictureBox
    Friend lblMessage As System.Windows.Forms.Label
    Friend label1 As System.Windows.Forms.Label
    Friend imgIconOldFile As System.Windows.Forms.PictureBox
    Friend lblOldFileInfo As System.Windows.Forms.Label
    Friend lblNewFileInfo As System.Windows.Forms.Label
    Friend imgIconNewFile As System.Windows.Forms.PictureBox
    Friend lblNewFileMessage As System.Windows.Forms.Label
    Friend WithEvents btnSelect3 As System.Windows.Forms.Button
    Friend WithEvents btnSelect2 As System.Windows.Forms.Button
    Friend WithEvents btnSelect1 As System.Windows.Forms.Button
    Friend WithEvents btnSelect5 As System.Windows.Forms.Button
End Class
