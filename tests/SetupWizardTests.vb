Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports RENVEDOR.Common.RENVEDORDefine
Imports RENVEDOR.DirectServerSetup
Imports SetupConfig = RENVEDOR.DirectServerSetup.AppConfig
Imports Xunit

''' <summary>The setup wizard: header, install type page, navigation, closing and the message dialog.</summary>
<Collection("Setup")>
Public Class SetupWizardTests
    Implements IDisposable

    Private ReadOnly _settingsFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        SetupConfig.SettingsFilePath = _settingsFile
        SetupConfig.AutoStarted = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SetupConfig.AutoStarted = False
        File.Delete(_settingsFile)
    End Sub

    Private Shared Function ShowWizard() As WizardForm
        Dim wizard As New WizardForm()
        wizard.Show()
        Application.DoEvents()
        Return wizard
    End Function

    ''' <summary>Answers the next message dialog from a timer and records what it showed.</summary>
    Private Shared Function Answer(ByVal act As Action(Of MessageDialogForm)) As List(Of MessageDialogForm)
        Dim seen As New List(Of MessageDialogForm)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       Dim dialog = TryCast(form, MessageDialogForm)
                                       If dialog IsNot Nothing AndAlso dialog.Visible Then
                                           timer.Stop()
                                           seen.Add(dialog)
                                           act(dialog)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return seen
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
        File.WriteAllText(_settingsFile, String.Empty)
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
            Dim asked = Answer(Sub(d) d.btnSelect2.PerformClick())
            wizard.btnCancel.PerformClick()
            Assert.Equal(1, asked.Count)
            Assert.Equal("Cancel the setup wizard?", asked(0)._messageTextBox.Text)
            Assert.True(wizard.Visible)
            Answer(Sub(d) d.btnSelect1.PerformClick())
            wizard.Close()
            Assert.True(wizard.IsDisposed)
            Assert.Equal(DialogResult.Cancel, wizard.DialogResult)
        End Using
        SetupConfig.AutoStarted = True
        Using wizard = ShowWizard()
            Dim asked = Answer(Sub(d) d.btnSelect1.PerformClick())
            wizard.Close()
            Assert.Equal("Exit the setup of " & SetupConfig.ProductName & "?", asked(0)._messageTextBox.Text)
            Assert.True(wizard.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub MessageDialogShowsButtonsAndReturnsTheirResult()
        Dim texts As String() = Nothing
        Answer(Sub(d)
                   texts = {d.btnSelect1.Text, d.btnSelect2.Text, d.Text}
                   d.btnSelect1.PerformClick()
               End Sub)
        Assert.Equal(DialogResult.Yes, MessageBoxHelper.ShowMessage(LangMessageIds.ConfirmCancelWizard, MsgBoxStyle.YesNo, Nothing, Nothing))
        Assert.Equal({"Yes", "No", "Check"}, texts)
        Dim escape = GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        Answer(Sub(d) escape.Invoke(d, {New KeyEventArgs(Keys.Escape)}))
        Assert.Equal(DialogResult.Cancel, MessageBoxHelper.ShowMessage(LangMessageIds.ConfirmCancelWizard, MsgBoxStyle.YesNo, Nothing, Nothing))
        Dim shown As Boolean() = Nothing
        Answer(Sub(d)
                   shown = {d.btnSelect1.Visible, d.btnSelect2.Visible}
                   d.btnSelect2.PerformClick()
               End Sub)
        Assert.Equal(DialogResult.OK, MessageBoxHelper.ShowMessage(LangMessageIds.NotExists, MsgBoxStyle.OkOnly, Nothing, Nothing))
        Assert.Equal({False, True}, shown)
    End Sub

End Class
