' A network settings page that, on load, localizes its captions and restricts what the domain and
' port boxes accept. It then fills the cmbDsn list with the names from the host form's saved port
' list, in sorted order. It finishes by fetching the port data from SetupTypes into portData.
Imports RENVEDOR.Common

Friend Class NetworkSettingsForm

    Private isLoaded As Boolean
    Private isChanged As Boolean
    Private isPortChanged As Boolean

    Private portData() As Byte

    Private isDnsEnabled As Boolean
    Private isDnsChanged As Boolean
    Private isDnsRemoved As Boolean
    Private dnsHost As String
    Private dnsPort As Short
    Private connectionType As SetupTypes.ConnectionType

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        rdbPublish.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.ADVANCE_MODE)
        rdbNotPublish.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.SIMPLE_MODE1)
        Label1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.AUTHCODE)
        Label3.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.NetworkDevice)
        Label4.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.CONNECT_TYPE)
        Label5.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.DNS_USER)
        Label6.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.DNS_PASSWORD)
        Label7.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.PORT)
        Label2.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.DEVICE_NAME)
        chkLocalNetwork.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.LocalNetwork)
        chkInternet.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.INTERNET)
        Button1.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.OPTION)
        chkDnsAdd.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.DnsAdd)
        chkPublicUPnPPort.Text = Localizer.GetResource(RENVEDORDefine.LangResourceIds.PublicUPnPPort)

        ' The domain box accepts host-name input and the port box accepts digits only.
        txtDomain.SetInputType(SetupTypes.InputType.HostName)
        txtPort.SetInputType(SetupTypes.InputType.Digits)

        Dim portNames As ManagedArrayList(Of String)
        Dim portList As SavedList
        Dim i As Integer

        ' The list comes from the host form's port settings page; CType throws
        ' InvalidCastException if GetList returns anything but a SavedList.
        portList = CType(Me.GetHostForm().objPortSettingPage.GetList(AppConfig.PortListId), SavedList)
        ' The list is sized to Count up front, so SetItemAtIndex fills every index from 0 to Count - 1.
        ' An empty portList leaves cmbDsn empty.
        portNames = New ManagedArrayList(Of String)(portList.Count, False, False)

        For i = 0 To portList.Count - 1
            ' Column 1 of each saved item is the name shown in the list.
            portNames.SetItemAtIndex(portList.GetItem(i).GetColumn(1), i)
        Next

        ' Sorting with TextComparer before the items are added means cmbDsn shows the names in
        ' comparer order, not in saved order.
        portNames.SortItems(New TextComparer())

        If portNames.Count > 0 Then
            cmbDsn.Items.AddRange(portNames.ToTrimmedArray())
        End If

        portData = SetupTypes.GetPortData()
    End Sub

End Class
