' Declares the setup program's Windows Forms screens and helpers: a restore panel, a backup detail
' dialog, a five-option panel, the wizard window, a message dialog, a filtering text box, a
' progress dialog and shared delegate and severity declarations. The forms and panels that
' override OnLoad fill their captions there from Localizer. WizardForm builds an InstallTypePanel
' in OnLoad and docks it into Panel2, and OnShown then focuses Panel2's first child, so the load
' step has to run first. MessageDialogForm picks its icon, sound and buttons from the looked-up
' message's result type and the MsgBoxStyle field. ProgressForm queues its work callback on the
' thread pool once shown, and marks the result Failed and closes if queuing fails.
Imports RENVEDOR.Common

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class RestoreForm
    Inherits BaseUserControl

    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExecuteRestore As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAdd As System.Windows.Forms.Button

    ''' <summary>
    ''' Keyed by string and created in OnLoad, so this field is Nothing until the control has
    ''' loaded.
    ''' </summary>
    Private _restoreItems As DisposingDictionary(Of String, RestoreItem)
    Private _backupRecords As ManagedArrayList(Of AppConfig.BackupRecord)

    ''' <summary>
    ''' Value type pairing a display name with a file path; assigning it copies both fields.
    ''' </summary>
    Private Structure RestoreItem
        Dim Name As String
        Dim FilePath As String
    End Structure

    ''' <summary>
    ''' Orders backup records newest first by comparing BackupTimestamp in reverse.
    ''' </summary>
    Private Class BackupDateComparer
        Implements IComparer(Of AppConfig.BackupRecord)
        Public Function Compare(ByVal x As AppConfig.BackupRecord, ByVal y As AppConfig.BackupRecord) As Integer Implements IComparer(Of AppConfig.BackupRecord).Compare
            ' Example: x at 200 and y at 100 gives -1, so x sorts ahead of y; equal timestamps
            ' give 0 and keep no further ordering.
            If x.BackupTimestamp > y.BackupTimestamp Then Return -1
            If x.BackupTimestamp < y.BackupTimestamp Then Return 1
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' Groups the files of one restore set in a list of RestoreFileInfo entries.
    ''' </summary>
    Private Structure RestoreGroup
        Dim Files As ManagedArrayList(Of RestoreFileInfo)
    End Structure

    ''' <summary>
    ''' One file in a restore group: a numeric FileType code and its file name.
    ''' </summary>
    Private Structure RestoreFileInfo
        Dim FileType As Short
        Dim FileName As String
    End Structure

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on explicit disposal, not from a finalizer;
            ' the Finally block makes the base Dispose run even if releasing them throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Both collections are created before MyBase.OnLoad, which raises the Load event, so any
        ' Load handler can already use them.
        _restoreItems = New DisposingDictionary(Of String, RestoreItem)(False)
        _backupRecords = New ManagedArrayList(Of AppConfig.BackupRecord)(False)
        MyBase.OnLoad(e)
        GroupBox1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.RestoreTarget)
        GroupBox2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.RestoreSource)
        btnExecuteRestore.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ExecuteRestore)
        btnAdd.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.AddBackupDirectory)
        GroupBox1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.BackupTarget)
        GroupBox2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.BackupFiles)
        ColumnHeader1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.FileName)
    End Sub
End Class

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class BackupInfoForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblBackupDateTime As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' OnLoad reads BackupTimestamp from this record, so it should be assigned before the form is
    ''' shown.
    ''' </summary>
    Private _backupRecord As AppConfig.BackupRecord

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Label1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.BackupTarget)
        ColumnHeader1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.BackupDateTime)
        ColumnHeader2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.FilePath)
        ColumnHeader3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.FileDate)
        ColumnHeader4.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Size)
        Me.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.AddBackupDirectory)
        btnOK.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.OK) & BlobStrings.BlobText018()
        btnCancel.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Cancel)
        btnChange.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Change) & BlobStrings.BlobText019()
        Label1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.BackupFiles)
        ' ConvertValue turns the stored timestamp into a DateTime value, and DirectCast then
        ' throws InvalidCastException if the result is not a boxed Date; the date is shown using
        ' SetupTypes.DateTimeFormat.
        lblBackupDateTime.Text = DirectCast(ObjectHelper.ConvertValue(_backupRecord.BackupTimestamp, RENVEDORDefine.DataTypes.DateTime), Date).ToString(SetupTypes.DateTimeFormat)
        ' File list is filled only after every caption and column header has its localized text.
        ShowBackupFiles()
    End Sub
End Class

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class OptionPanel2
    Inherits BaseUserControl

    Private components As System.ComponentModel.IContainer
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton

    Private _selectedIndex As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        RadioButton1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SetupOption1)
        RadioButton2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SetupOption2)
        RadioButton3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SetupOption3)
        RadioButton4.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SetupOption4)
        RadioButton5.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SetupOption5)
        ' Selection is applied only after all five radio buttons have their captions.
        ApplySelection()
    End Sub
End Class

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class WizardForm
    Inherits System.Windows.Forms.Form
    Implements IWizardHost

    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Wizard step position; OnFormClosing asks for confirmation on a user close only when it is
    ''' above 0, unless the setup was auto-started.
    ''' </summary>
    Private _stepIndex As Integer
    ''' <summary>
    ''' Once true, OnFormClosing skips every confirmation prompt and lets the window close.
    ''' </summary>
    Private _isFinished As Boolean
    Private _stringValues As DisposingDictionary(Of String, String)
    Private _objectValues As DisposingDictionary(Of String, Object)

    Public Sub New()
        ' Both dictionaries are created before InitializeWizard, so the wizard setup can already
        ' store values in them.
        _stringValues = New DisposingDictionary(Of String, String)(False)
        _objectValues = New DisposingDictionary(Of String, Object)(True)
        InitializeWizard()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim typePanel As New InstallTypePanel
        Me.Icon = ApplicationInfo.GetAppIcon()
        Me.Text = AppConfig.ProductName
        ' SetupTypes.DataKind.Default and 0 select the image variant passed to the localizer.
        picTitle.Image = Localizer.GetResource(SetupDefine.ImageIds.WizardTitle, SetupTypes.DataKind.Default, 0)
        btnCancel.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Cancel)
        btnNext.Text = BlobStrings.BlobText008() & Localizer.GetResource(RENVEDORDefine.LangResourceIds.Next) & BlobStrings.BlobText009()
        btnBack.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Back) & BlobStrings.BlobText007()
        lblTitle.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.WizardTitle)
        txtDescription.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.WizardDescription)
        ' Panel is initialized with 0 before it is docked and added to Panel2.
        typePanel.Initialize(0)
        typePanel.Dock = System.Windows.Forms.DockStyle.Fill
        ' Added panel is the child OnShown reaches as Panel2.Controls(0) to give it focus.
        Panel2.Controls.Add(typePanel)
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        Dim messageId As RENVEDORDefine.LangMessageIds
        ' Only a user-initiated close before the wizard finishes is questioned; closes from code,
        ' Windows shutdown or the task manager go straight through.
        If Not _isFinished AndAlso e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            ' Result is set to Cancel before the prompt, so a caller of ShowDialog sees Cancel if
            ' the close goes ahead.
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            ' Auto-started setup always asks whether to exit, passing the product name into the
            ' message; otherwise the prompt appears only past the first step.
            If AppConfig.IsAutoStarted() Then
                messageId = RENVEDORDefine.LangMessageIds.ConfirmExitSetup
                If MessageBoxHelper.ShowMessage(messageId, MsgBoxStyle.YesNo, New String() {AppConfig.ProductName}, Nothing) <> System.Windows.Forms.DialogResult.Yes Then
                    ' Any answer other than Yes, including closing the message box, keeps the
                    ' wizard open.
                    e.Cancel = True
                End If
            ElseIf _stepIndex > 0 Then
                messageId = RENVEDORDefine.LangMessageIds.ConfirmCancelWizard
                If MessageBoxHelper.ShowMessage(messageId, MsgBoxStyle.YesNo, Nothing, Nothing) <> System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
        ' Base call raises the FormClosing event, so its handlers see whether e.Cancel was set
        ' here.
        MyBase.OnFormClosing(e)
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        Dim handle As IntPtr
        Dim info As WindowApi.WindowPlacement
        ' Auto-started setup may open behind other windows or minimized, so it is restored and
        ' brought to the front once shown.
        If AppConfig.IsAutoStarted() Then
            handle = Me.Handle
            ' A nonzero return is treated as a successful read of the window placement; on failure
            ' the window is left as it is.
            If WindowApi.GetPlacement(handle, info) <> 0 Then
                ' Example: a minimized window gets ShowNormal and is restored, while a normal or
                ' maximized window is shown again in its current state.
                If info.ShowCommand = WindowApi.ShowMinimized Then info.ShowCommand = WindowApi.ShowNormal
                WindowApi.ShowWindow(handle, info.ShowCommand)
                WindowApi.SetForegroundWindow(handle)
                Me.Activate()
            End If
        End If
        ' ControlCollection throws ArgumentOutOfRangeException here if Panel2 has no child, which
        ' is why OnLoad must add the type panel first.
        Panel2.Controls(0).Focus()
    End Sub
End Class

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class MessageDialogForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend _messageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnSelect2 As System.Windows.Forms.Button
    Friend _iconPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelect1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Fallback result type, used only when the looked-up message reports ResultCode.None.
    ''' </summary>
    Private _resultCode As SetupTypes.ResultCode
    ''' <summary>
    ''' Button layout; OnLoad makes buttons visible only for OkOnly and YesNo.
    ''' </summary>
    Private _buttons As Microsoft.VisualBasic.MsgBoxStyle
    ''' <summary>
    ''' Key for the message resource looked up in OnLoad.
    ''' </summary>
    Private _messageId As RENVEDORDefine.LangMessageIds

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim info As SetupTypes.MessageInfo
        Dim severity As ApplicationInfo.MessageSeverity = ApplicationInfo.MessageSeverity.Information
        ' Message info is looked up before the base load, so its result type and default button
        ' are ready for the steps below.
        info = Localizer.GetResource(SetupTypes.ResourceKey.Message, _messageId, SetupTypes.DataKind.Default, -1, 0)
        MyBase.OnLoad(e)
        Me.Icon = ApplicationInfo.GetAppIcon()
        Me.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.Check)
        ' Example: a message stored with ResultType None and _resultCode Warning is treated as a
        ' warning, getting image 4 and the Warning sound.
        If info.ResultType = SetupTypes.ResultCode.None Then info.ResultType = _resultCode
        _messageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        ' At or below Normal, severity stays Information and the image is 1 for OkOnly and 2 for
        ' any other button style; Error also uses image 2, and Confirm shares the Question
        ' severity but uses image 6.
        If info.ResultType <= SetupTypes.ResultCode.Normal Then
            If _buttons = Microsoft.VisualBasic.MsgBoxStyle.OkOnly Then
                _iconPictureBox.Image = Localizer.GetResource(SetupTypes.ResourceKey.Image, 1, SetupTypes.DataKind.Default, -1, 0)
            Else
                _iconPictureBox.Image = Localizer.GetResource(SetupTypes.ResourceKey.Image, 2, SetupTypes.DataKind.Default, -1, 0)
            End If
        ElseIf info.ResultType = SetupTypes.ResultCode.Error Then
            severity = ApplicationInfo.MessageSeverity.Error
            _iconPictureBox.Image = Localizer.GetResource(SetupTypes.ResourceKey.Image, 2, SetupTypes.DataKind.Default, -1, 0)
        ElseIf info.ResultType = SetupTypes.ResultCode.Question Then
            severity = ApplicationInfo.MessageSeverity.Question
            _iconPictureBox.Image = Localizer.GetResource(SetupTypes.ResourceKey.Image, 3, SetupTypes.DataKind.Default, -1, 0)
        ElseIf info.ResultType = SetupTypes.ResultCode.Confirm Then
            severity = ApplicationInfo.MessageSeverity.Question
            _iconPictureBox.Image = Localizer.GetResource(SetupTypes.ResourceKey.Image, 6, SetupTypes.DataKind.Default, -1, 0)
        ElseIf info.ResultType = SetupTypes.ResultCode.Warning Then
            severity = ApplicationInfo.MessageSeverity.Warning
            _iconPictureBox.Image = Localizer.GetResource(SetupTypes.ResourceKey.Image, 4, SetupTypes.DataKind.Default, -1, 0)
        End If
        ' OkOnly shows only btnSelect2 as an OK button; YesNo shows btnSelect1 as Yes and
        ' btnSelect2 as No; this method makes no button visible for any other style.
        If _buttons = Microsoft.VisualBasic.MsgBoxStyle.OkOnly Then
            btnSelect2.Visible = True
            btnSelect2.DialogResult = System.Windows.Forms.DialogResult.OK
            btnSelect2.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.OK) & BlobStrings.BlobText002()
            btnSelect2.Focus()
        ElseIf _buttons = Microsoft.VisualBasic.MsgBoxStyle.YesNo Then
            btnSelect1.Visible = True
            btnSelect2.Visible = True
            btnSelect1.DialogResult = System.Windows.Forms.DialogResult.Yes
            btnSelect2.DialogResult = System.Windows.Forms.DialogResult.No
            btnSelect1.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.Yes) & BlobStrings.BlobText003()
            btnSelect2.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.No) & BlobStrings.BlobText004()
            ' DefaultButton 0 focuses Yes; any other value focuses No.
            If info.DefaultButton = 0 Then
                btnSelect1.Focus()
            Else
                btnSelect2.Focus()
            End If
        End If
        ' Sound follows the severity chosen above, so a result type outside the listed cases plays
        ' the Information sound.
        UiHelper.PlaySound(severity)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            ' Escape closes the dialog; for a modal dialog whose DialogResult is still None,
            ' closing sets it to Cancel.
            Me.Close()
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub
End Class

''' <summary>
''' Text box that rejects typed characters one at a time and checks whole-text changes such as
''' pastes, restoring the last accepted text on failure.
''' </summary>
Friend Class FilteredTextBox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' Set when the next text change comes from an accepted keystroke or backspace, so
    ''' OnTextChanged skips the whole-text check; cleared after every change.
    ''' </summary>
    Private _isKeyInput As Boolean
    ''' <summary>
    ''' Last accepted text, restored when a non-keystroke change fails validation.
    ''' </summary>
    Private _lastText As String
    Private _inputType As SetupTypes.InputType
    ''' <summary>
    ''' Both character lists start empty and are passed with _inputType to every
    ''' MessageBoxHelper.CheckInput call.
    ''' </summary>
    Private _allowedChars As String = String.Empty
    Private _extraChars As String = String.Empty

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim messageId As RENVEDORDefine.LangMessageIds
        ' Select-all key selects the whole text and is marked handled, so the character is never
        ' inserted.
        If e.KeyChar = AppConfig.SelectAllKey Then
            Me.SelectAll()
            e.Handled = True
            MyBase.OnKeyPress(e)
            Return
        End If
        If Not Char.IsControl(e.KeyChar) Then
            ' A printable character is checked on its own; a non-None message means it is
            ' rejected, marked handled and never reaches the text.
            messageId = MessageBoxHelper.CheckInput(e.KeyChar, _inputType, _allowedChars, _extraChars)
            _isKeyInput = True
            If messageId <> RENVEDORDefine.LangMessageIds.None Then
                _isKeyInput = False
                e.Handled = True
                MyBase.OnKeyPress(e)
                Return
            End If
        ElseIf e.KeyChar = SetupTypes.BackspaceChar Then
            _isKeyInput = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        Dim messageId As RENVEDORDefine.LangMessageIds
        ' Base runs first so TextChanged handlers fire even when the change is reverted below.
        MyBase.OnTextChanged(e)
        ' Read-only text is neither checked nor stored in _lastText.
        If Me.ReadOnly Then
            Return
        End If
        If Not _isKeyInput Then
            ' Validation applies only when an input type above None is set; otherwise any change
            ' is accepted.
            If _inputType > SetupTypes.InputType.None Then
                messageId = MessageBoxHelper.CheckInput(Me.Text, _inputType, _allowedChars, _extraChars)
                If messageId <> RENVEDORDefine.LangMessageIds.None Then
                    ' Setting Text re-enters this method with the reverted text, which is stored
                    ' again as _lastText. Example: _lastText "12" and a paste giving "12a"
                    ' rejected by the input type puts back "12" with the caret at the end. Before
                    ' any accepted change _lastText is Nothing, which the text box shows as empty.
                    Me.Text = _lastText
                    Me.SelectionStart = Me.TextLength
                    Return
                End If
            End If
        End If
        ' Flag is consumed by each change, so a later programmatic change gets the whole-text
        ' check.
        _isKeyInput = False
        _lastText = Me.Text
    End Sub
End Class

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class BaseUserControl
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer
    Private _panelIndex As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class ProgressForm
    Inherits System.Windows.Forms.Form
    Implements IProgressReporter

    Private components As System.ComponentModel.IContainer
    Friend _progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend _statusLabel As System.Windows.Forms.Label
    Friend _detailProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblDescription As System.Windows.Forms.Label

    ''' <summary>
    ''' Defaults to True; when False, OnLoad shows the detail progress bar and hides the Cancel
    ''' button.
    ''' </summary>
    Private _canCancel As Boolean = True
    ''' <summary>
    ''' Must be set before the form is shown; OnShown queues it with the form itself as its state
    ''' object.
    ''' </summary>
    Private _workCallback As System.Threading.WaitCallback
    ''' <summary>
    ''' Set to Failed here when the work item cannot be queued or queuing throws.
    ''' </summary>
    Private _result As SetupTypes.WorkResult

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Me.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Processing)
        If _canCancel = False Then
            _detailProgressBar.Visible = True
            btnCancel.Visible = False
        End If
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        Dim ex As Exception
        MyBase.OnShown(e)
        Try
            ' Callback runs on a thread-pool thread with Me as its state, so it must reach the
            ' form's controls through Invoke or BeginInvoke. A Nothing callback makes
            ' QueueUserWorkItem throw ArgumentNullException, which lands in the Catch below.
            If System.Threading.ThreadPool.QueueUserWorkItem(_workCallback, Me) = False Then
                _result = SetupTypes.WorkResult.Failed
                Me.Close()
            End If
        Catch ex
            ' Failure is reported with the exception message, then the result is marked Failed and
            ' the form closed, the same as a False return.
            ErrorReporter.Report(SetupTypes.ErrorKind.ThreadPoolError, RENVEDORDefine.ItemIds.WorkerThread, ex.Message)
            _result = SetupTypes.WorkResult.Failed
            Me.Close()
        End Try
    End Sub
End Class

Friend Class CachedStrings
    ''' <summary>
    ''' Both values are computed once, when the class's shared fields are first initialized, and
    ''' never change afterwards.
    ''' </summary>
    Private Shared ReadOnly _cachedText1 As String = BlobStrings.BlobText000()
    Private Shared ReadOnly _cachedText2 As String = BlobStrings.BlobText001()

    Public Sub New()
    End Sub
End Class

Friend Class SessionHolder
    Inherits ComponentBase

    Private _syncLock As SyncLockHolder

    Public Sub New()
        ' Each instance gets its own SyncLockHolder, so two instances never share a lock.
        _syncLock = New SyncLockHolder()
    End Sub
End Class

Partial Friend Class UiHelper
    Public Sub New()
    End Sub
End Class

Partial Friend Class ApplicationInfo
#Region "Delegate"
    ''' <summary>
    ''' General callback shapes: no argument, one Object, or a list of Objects, each either
    ''' returning nothing or returning an Object.
    ''' </summary>
    Public Delegate Sub ActionHandler()
    Public Delegate Sub ObjectHandler(ByVal value As Object)
    Public Delegate Sub ListHandler(ByVal values As ManagedArrayList(Of Object))
    Public Delegate Function ObjectFactory() As Object
    Public Delegate Function ObjectTransform(ByVal value As Object) As Object
    Public Delegate Function ListTransform(ByVal values As ManagedArrayList(Of Object)) As Object
#End Region

    ''' <summary>
    ''' MessageDialogForm defaults to Information and switches to Error, Question or Warning from
    ''' the message's result type; the values rise from Silent at 0 to Critical at 5.
    ''' </summary>
    Public Enum MessageSeverity As Short
        Silent = 0
        Information = 1
        Question = 2
        Warning = 3
        [Error] = 4
        Critical = 5
    End Enum

    ''' <summary>
    ''' Shared fields hold one value for the whole application domain, seen by every user of this
    ''' class.
    ''' </summary>
    Private Shared _isLoaded As Boolean
    Private Shared _title As String
    Private Shared _icon As System.Drawing.Icon
End Class
