''' <summary>
''' Form that connects to a house settings service, lists its zones and the plugs in the chosen
''' zone, shows their energy use in watts, and switches the chosen plug on or off. Connect creates
''' the shared client and fills the zone list. Choosing a zone loads that zone's plugs into a list
''' that lines up with the plug combo box. Choosing a plug sets the active plug ID, which On and Off
''' send with the active zone. Each handler shows any exception in a message box.
''' </summary>
Public Class Main

    Private client As HouseSettingsClient
    ''' <summary>
    ''' Refilled on each zone change, in the same order as cmbPlugs items, so cmbPlugs.SelectedIndex
    ''' indexes it directly.
    ''' </summary>
    Private Plugs As List(Of Plugs_Struct)
    Private ActivePlugID As String
    Private ActiveZoneID As Integer
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim Config As New Settings
        Config.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        Config.Dispose()
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim Binding As System.ServiceModel.Channels.Binding, _
        Endpoint As System.ServiceModel.EndpointAddress

        Binding = HouseSettingsClient.CreateDefaultBinding
        Dim EndpointAddress As String = HouseSettingsClient.EndpointAddress.Uri.ToString
        ' Points the generated default address at the configured service IP by swapping its
        ' "localhost" host.
        EndpointAddress = EndpointAddress.Replace("localhost", Constants.GetServiceIP)
        Endpoint = New System.ServiceModel.EndpointAddress(EndpointAddress)

        ' initialize the client
        client = New HouseSettingsClient(Binding, Endpoint)

        Try
            cmbZones.Items.Clear()
            Dim zoneArr() As String = client.GetZones.ToArray
            For i As Integer = 1 To zoneArr.Count
                cmbZones.Items.Add(zoneArr(i - 1))
            Next
            lblHome.Text = client.GetHomeEnergy.ToString + " Watts"
            ' This raises cmbZones_SelectedIndexChanged, which loads the plugs and shows its own
            ' errors. With no zones it throws, so "Connected" is not shown.
            cmbZones.SelectedIndex = 0
            MsgBox("Connected")
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub

    Private Sub cmbZones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZones.SelectedIndexChanged
        Try
            cmbPlugs.Items.Clear()
            ' Zone entries are parsed as integer IDs; a non-numeric entry throws and lands in the
            ' Catch below.
            ActiveZoneID = Integer.Parse(cmbZones.Text)
            Plugs = client.GetPlugs(Integer.Parse(cmbZones.Text)).ToList
            For i As Integer = 1 To Plugs.Count
                cmbPlugs.Items.Add(Plugs(i - 1).name)
            Next
            lblZone.Text = client.GetZoneEnergy(Integer.Parse(cmbZones.Text)).ToString + " Watts"
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub

    Private Sub cmbPlugs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlugs.SelectedIndexChanged
        Try
            ' SelectedIndex of -1 makes this indexer throw, and the message is shown.
            ActivePlugID = Plugs(cmbPlugs.SelectedIndex).id
            lblPlug.Text = client.GetPlugEnergy(ActivePlugID).ToString + " Watts"
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub

    Private Sub btnOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOn.Click
        ' Nothing to switch before Connect.
        If client Is Nothing Then Exit Sub
        Try
            ' Sends whichever plug and zone were last selected.
            client.PlugON(ActivePlugID, ActiveZoneID)
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub

    Private Sub btnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOff.Click
        If client Is Nothing Then Exit Sub
        Try
            client.PlugOFF(ActivePlugID, ActiveZoneID)
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub
End Class
