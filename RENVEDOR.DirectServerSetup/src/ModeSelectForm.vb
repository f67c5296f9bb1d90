' A dialog that asks how to resolve one setup conflict. In OnLoad, the state passed to the
' constructor and AppConfig.HoldsDatabase together decide which message is shown and what the mode
' radio buttons say. The same message id then yields a MessageInfo whose ResultType chooses the
' icon on rdbMode1 and the severity of the sound. Loading always ends with rdbMode1 checked and a
' sound played, and Escape closes the dialog.
Imports RENVEDOR.Common

Friend Class ModeSelectForm

    ''' <summary>
    ''' Set only by the constructor that takes a state; a form built with New() keeps the enum's
    ''' default value, and OnLoad branches on whatever value it holds.
    ''' </summary>
    Private conflictState As SetupTypes.ConflictState
    Private configKind As AppConfig.ConfigKind
    Private messageTitle As String
    Private messageDetail As String


    Public Sub New()
        ' This call is required by designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' A dialog for one conflict state; the chosen mode is the checked rdbMode.
    ''' </summary>
    Public Sub New(ByVal state As SetupTypes.ConflictState)
        ' Chains to the designer constructor so the controls exist before the state is stored; the
        ' state is read only when the form loads.
        Me.New()
        conflictState = state
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Assigned only inside the state branches; a state that no branch handles leaves it at
        ' zero, and that zero is then used for both the MessageInfo lookup and the message text.
        Dim resId As RENVEDORDefine.LangMessageIds
        Dim msgInfo As SetupTypes.MessageInfo
        ' Severity stays Information when ResultType is Normal or less, or matches no case below.
        Dim severity As ApplicationInfo.MessageSeverity = ApplicationInfo.MessageSeverity.Information
        MyBase.OnLoad(e)

        Me.Icon = ApplicationInfo.GetAppIcon()

        ' The title uses the ResourceKey.Text overload, as do the two button captions further
        ' down.
        Me.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.SelectMode)

        ' When AppConfig.HoldsDatabase() is true, rdbMode1 always offers Insert_DB and the conflict choices
        ' go on rdbMode2 and rdbMode3. Otherwise the choices start at rdbMode1.
        If AppConfig.HoldsDatabase() Then
            rdbMode1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.Insert_DB)

            ' Both recovery states share one message and the same two stop choices.
            If conflictState = SetupTypes.ConflictState.DB_RECOVERY OrElse conflictState = SetupTypes.ConflictState.DB_RECOVERY_FULL Then
                resId = RENVEDORDefine.LangMessageIds.D2_RecoveryConflict
                rdbMode3.Visible = True
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_insert)
                rdbMode3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            ElseIf conflictState = SetupTypes.ConflictState.DB_NOT_STARTED Then
                ' DB_NOT_STARTED is handled only when the database is held; it offers a single
                ' choice besides Insert_DB, so rdbMode3 is not made visible here.
                resId = RENVEDORDefine.LangMessageIds.D4_BeforeCrashConflict
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            ElseIf conflictState = SetupTypes.ConflictState.DB_CRASH Then
                resId = RENVEDORDefine.LangMessageIds.D5_CrashConflict
                rdbMode3.Visible = True
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.reinstall)
                rdbMode3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            ElseIf conflictState = SetupTypes.ConflictState.DB_DISCONNECT Then
                resId = RENVEDORDefine.LangMessageIds.D1_DbDisconnectConflict
                rdbMode3.Visible = True
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_insert)
                rdbMode3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            ElseIf conflictState = SetupTypes.ConflictState.RECEIVE_NORMAL Then
                resId = RENVEDORDefine.LangMessageIds.R1_WarnModifiedData
                rdbMode3.Visible = True
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
                rdbMode3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.reinstall)
            ElseIf conflictState = SetupTypes.ConflictState.CREATE_DEFAULT_GROUP Then
                resId = RENVEDORDefine.LangMessageIds.CREATE_DEFAULT_GROUP
                rdbMode3.Visible = True
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.cancel_insert)
                rdbMode3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            End If
        Else
            ' Without a held database, rdbMode1 carries the first conflict choice, and only
            ' DB_DISCONNECT shows a third option; recovery, crash and disconnect use the ForClient
            ' messages.
            If conflictState = SetupTypes.ConflictState.DB_RECOVERY OrElse conflictState = SetupTypes.ConflictState.DB_RECOVERY_FULL Then
                resId = RENVEDORDefine.LangMessageIds.D2_RecoveryConflictForClient
                rdbMode1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_insert)
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            ElseIf conflictState = SetupTypes.ConflictState.DB_CRASH Then
                resId = RENVEDORDefine.LangMessageIds.D5_CorruptionConflictForClient
                rdbMode1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.reinstall)
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            ElseIf conflictState = SetupTypes.ConflictState.DB_DISCONNECT Then
                resId = RENVEDORDefine.LangMessageIds.D1_DbDisconnectConflictForClient
                rdbMode3.Visible = True
                rdbMode1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_insert)
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
                rdbMode3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.reinstall)
            ElseIf conflictState = SetupTypes.ConflictState.RECEIVE_NORMAL Then
                ' RECEIVE_NORMAL and CREATE_DEFAULT_GROUP use the same message ids in both
                ' branches, and their options keep the same order; only the slots shift down by
                ' one.
                resId = RENVEDORDefine.LangMessageIds.R1_WarnModifiedData
                rdbMode1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.reinstall)
            ElseIf conflictState = SetupTypes.ConflictState.CREATE_DEFAULT_GROUP Then
                resId = RENVEDORDefine.LangMessageIds.CREATE_DEFAULT_GROUP
                rdbMode1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.cancel_insert)
                rdbMode2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.stop_db_disk)
            End If
        End If

        ' The MessageInfo is looked up with the same resId as the text below, so the icon and
        ' sound always belong to the chosen message; CType throws InvalidCastException if the
        ' returned object is not a MessageInfo.
        msgInfo = CType(Localizer.GetResource(SetupTypes.ResourceKey.Message, resId, SetupTypes.DataKind.Default, -1, 0S), SetupTypes.MessageInfo)

        ' The message body comes from the single-argument GetResource overload, and the vertical
        ' scroll bar lets long messages be scrolled.
        txtMessage.Text = Localizer.GetResource(resId)
        txtMessage.ScrollBars = ScrollBars.Vertical

        ' ResultType picks both the severity and the icon on rdbMode1. For example, Error gives image
        ' 2, and Warning gives image 4. Question and Confirm both give the Question severity, but
        ' they use images 3 and 6. Values above Warning set no image.
        If msgInfo.ResultType <= SetupTypes.ResultCode.Normal Then
            ' Normal and every lower ResultType get image 1 and keep the Information severity.
            rdbMode1.Image = CType(Localizer.GetResource(SetupTypes.ResourceKey.Image, 1S, SetupTypes.DataKind.Default, -1, 0S), Image)
        ElseIf msgInfo.ResultType = SetupTypes.ResultCode.Error Then
            severity = ApplicationInfo.MessageSeverity.Error
            rdbMode1.Image = CType(Localizer.GetResource(SetupTypes.ResourceKey.Image, 2S, SetupTypes.DataKind.Default, -1, 0S), Image)
        ElseIf msgInfo.ResultType = SetupTypes.ResultCode.Question Then
            severity = ApplicationInfo.MessageSeverity.Question
            rdbMode1.Image = CType(Localizer.GetResource(SetupTypes.ResourceKey.Image, 3S, SetupTypes.DataKind.Default, -1, 0S), Image)
        ElseIf msgInfo.ResultType = SetupTypes.ResultCode.Confirm Then
            severity = ApplicationInfo.MessageSeverity.Question
            rdbMode1.Image = CType(Localizer.GetResource(SetupTypes.ResourceKey.Image, 6S, SetupTypes.DataKind.Default, -1, 0S), Image)
        ElseIf msgInfo.ResultType = SetupTypes.ResultCode.Warning Then
            severity = ApplicationInfo.MessageSeverity.Warning
            rdbMode1.Image = CType(Localizer.GetResource(SetupTypes.ResourceKey.Image, 4S, SetupTypes.DataKind.Default, -1, 0S), Image)
        End If
        ' Checking rdbMode1 makes the first offered choice the default: Insert_DB when a database
        ' is held, otherwise the first conflict choice.
        rdbMode1.Checked = True

        ' btnSelect2 is the OK button and btnSelect1 the Cancel button; the OK caption has the
        ' BlobStrings.BlobText002 text appended.
        btnSelect2.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.OK) & BlobStrings.BlobText002()
        btnSelect1.Text = Localizer.GetResource(SetupTypes.ResourceKey.Text, RENVEDORDefine.LangResourceIds.Cancel)
        GroupBox1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.install_Immediately)

        ' This runs last, so the severity reflects the ResultType result above.
        UiHelper.PlaySound(severity)
    End Sub


    ''' <summary>
    ''' ESC키 이벤트 발생시
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Escape closes the form and marks the key handled before the base call, so KeyDown
        ' handlers attached to the form still run but see Handled already set.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

End Class
