Imports System.Reflection
Imports System.Windows.Forms
Imports RENVEDOR.Common.RENVEDORDefine
Imports RENVEDOR.DirectServerSetup
Imports SetupConfig = RENVEDOR.DirectServerSetup.AppConfig
Imports Xunit

''' <summary>The setup wizard: header, install type page, navigation, closing and the message dialog.</summary>
<Collection("Setup")>
Public Class SetupWizardTests
    Inherits SetupSettingsTest

    Private Shared Function ShowWizard() As WizardForm
        Dim wizard As New WizardForm()
        wizard.Show()
        Application.DoEvents()
        Return wizard
    End Function

    Private Shared Function Page(ByVal wizard As WizardForm) As Control
        Return wizard.Panel2.Controls(0)
    End Function

    <Fact>
    Public Sub StartShowsHeaderAndInstallTypePage()
        Using wizard = ShowWizard()
            Assert.Equal(SetupConfig.ProductName, wizard.Text)
            Assert.NotNull(wizard.Icon)
            Assert.NotNull(wizard.picTitle.Image)
            Assert.Equal({"Next", "Back", "Cancel", "Wizard title", "Wizard description"},
                         {wizard.btnNext.Text, wizard.btnBack.Text, wizard.btnCancel.Text, wizard.lblTitle.Text, wizard.txtDescription.Text})
            Assert.Equal(1, wizard.Panel2.Controls.Count)
            Assert.IsType(Of InstallTypePanel)(Page(wizard))
            Assert.False(wizard.btnBack.Enabled)
            Assert.True(DirectCast(Page(wizard), InstallTypePanel).RadioButton2.Focused)
        End Using
    End Sub

    <Fact>
    Public Sub InstallTypePageDiffersOnFirstAndLaterRuns()
        Using wizard = ShowWizard()
            Dim panel = DirectCast(Page(wizard), InstallTypePanel)
            Assert.True(panel.RadioButton2.Visible AndAlso panel.RadioButton7.Visible AndAlso panel.lnkManual.Visible)
            Assert.False(panel.RadioButton1.Visible)
            Assert.True(panel.RadioButton8.Visible)
            Assert.False(panel.RadioButton8.Checked)
            Assert.Equal("Export new database", panel.RadioButton3.Text)
        End Using
        Save()
        Using wizard = ShowWizard()
            Dim panel = DirectCast(Page(wizard), InstallTypePanel)
            Assert.True(panel.RadioButton8.Checked)
            Assert.True(panel.RadioButton1.Visible)
            Assert.False(panel.RadioButton2.Visible OrElse panel.RadioButton7.Visible)
            Assert.Equal("Normal export", panel.RadioButton1.Text)
            Assert.Equal("Transport image finish", panel.RadioButton8.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NextAndBackKeepThePage()
        Using wizard = ShowWizard()
            Dim first = DirectCast(Page(wizard), InstallTypePanel)
            first.RadioButton4.Checked = True
            wizard.btnNext.PerformClick()
            Assert.IsType(Of LicenseAgreementForm)(Page(wizard))
            Assert.True(wizard.btnBack.Enabled)
            Assert.Equal("RadioButton4", wizard.Values()("InstallTypePanel"))
            wizard.btnBack.PerformClick()
            Assert.Same(first, Page(wizard))
            Assert.True(first.RadioButton4.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksOnlyPastTheFirstStepOrWhenAutoStarted()
        Using wizard = ShowWizard()
            wizard.Close()
            Assert.True(wizard.IsDisposed)
        End Using
        Using wizard = ShowWizard()
            wizard.btnNext.PerformClick()
            Dim asked As String = Nothing
            Using ActOn(Of MessageDialogForm)(Sub(d)
                                                  asked = d._messageTextBox.Text
                                                  d.btnSelect2.PerformClick()
                                              End Sub)
                wizard.btnCancel.PerformClick()
            End Using
            Assert.Equal("Cancel the setup wizard?", asked)
            Assert.True(wizard.Visible)
            Using ActOn(Of MessageDialogForm)(Sub(d) d.btnSelect1.PerformClick())
                wizard.Close()
            End Using
            Assert.True(wizard.IsDisposed)
            Assert.Equal(DialogResult.Cancel, wizard.DialogResult)
        End Using
        SetupConfig.AutoStarted = True
        Using wizard = ShowWizard()
            Dim asked As String = Nothing
            Using ActOn(Of MessageDialogForm)(Sub(d)
                                                  asked = d._messageTextBox.Text
                                                  d.btnSelect1.PerformClick()
                                              End Sub)
                wizard.Close()
            End Using
            Assert.Equal("Exit the setup of " & SetupConfig.ProductName & "?", asked)
            Assert.True(wizard.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub MessageDialogShowsButtonsAndReturnsTheirResult()
        Dim texts As String() = Nothing
        Using ActOn(Of MessageDialogForm)(Sub(d)
                                              texts = {d.btnSelect1.Text, d.btnSelect2.Text, d.Text}
                                              d.btnSelect1.PerformClick()
                                          End Sub)
            Assert.Equal(DialogResult.Yes, MessageBoxHelper.ShowMessage(LangMessageIds.ConfirmCancelWizard, MsgBoxStyle.YesNo, Nothing, Nothing))
        End Using
        Assert.Equal({"Yes", "No", "Check"}, texts)
        Dim escape = GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using ActOn(Of MessageDialogForm)(Sub(d) escape.Invoke(d, {New KeyEventArgs(Keys.Escape)}))
            Assert.Equal(DialogResult.Cancel, MessageBoxHelper.ShowMessage(LangMessageIds.ConfirmCancelWizard, MsgBoxStyle.YesNo, Nothing, Nothing))
        End Using
        Dim shown As Boolean() = Nothing
        Using ActOn(Of MessageDialogForm)(Sub(d)
                                              shown = {d.btnSelect1.Visible, d.btnSelect2.Visible}
                                              d.btnSelect2.PerformClick()
                                          End Sub)
            Assert.Equal(DialogResult.OK, MessageBoxHelper.ShowMessage(LangMessageIds.NotExists, MsgBoxStyle.OkOnly, Nothing, Nothing))
        End Using
        Assert.Equal({False, True}, shown)
    End Sub

End Class
