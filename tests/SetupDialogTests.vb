Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports RENVEDOR.Common.RENVEDORDefine
Imports RENVEDOR.DirectServerSetup
Imports Xunit

''' <summary>The setup program's dialogs, its filtered text box and its collections.</summary>
<Collection("Setup")>
Public Class SetupDialogTests

    Private Shared Sub Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    <Fact>
    Public Sub FilteredTextBoxDropsRejectedInput()
        Using form As New Form(), box As New FilteredTextBox()
            form.Controls.Add(box)
            form.Show()
            box.lqc(ArrayHelpers.InputValidator.Digits)
            box.Text = "12"
            box.Text = "1a"
            Assert.Equal("12", box.Text)
            Dim letter As New KeyPressEventArgs("x"c)
            Invoke(box, "OnKeyPress", letter)
            Assert.True(letter.Handled)
            Dim digit As New KeyPressEventArgs("3"c)
            Invoke(box, "OnKeyPress", digit)
            Assert.False(digit.Handled)
            Dim selectAll As New KeyPressEventArgs(AppConfig.SelectAllKey)
            Invoke(box, "OnKeyPress", selectAll)
            Assert.True(selectAll.Handled)
            Assert.Equal(2, box.SelectionLength)
            box.ReadOnly = True
            box.Text = "ab"
            Assert.Equal("ab", box.Text)
        End Using
    End Sub

End Class
