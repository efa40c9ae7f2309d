Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceModel
Imports System.Windows.Forms
Imports talraTro_Mobile
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The torsaLor service in the test process; the client's first use is a call through HouseSettingsClient.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    ''' <summary>
    ''' Address is a Shared field of HouseSettingsClientTests, so it is set before this initializer
    ''' passes StartServer a lambda that calls GetZones through a new client at that address.
    ''' </summary>
    Private ReadOnly Server As torsaLor.torsaLor_Server.Server = StartServer(Sub() HouseSettingsClientTests.Client(HouseSettingsClientTests.Address).GetZones())

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the class fixture after all tests of the class have run, so one service
        ' serves them all and stops at the end.
        Server.Dispose()
    End Sub
End Class

''' <summary>
''' The phone's calls, through HouseSettingsClient as Main makes it on Connect.
''' </summary>
Public Class HouseSettingsClientTests
    Implements IClassFixture(Of ServerFixture)

    ' The client's own default address with this machine for localhost, as on Connect.
    Friend Shared ReadOnly Address As String = HouseSettingsClient.EndpointAddress.Uri.ToString.Replace("localhost", "127.0.0.1")

    Friend Shared Function Client(ByVal address As String) As HouseSettingsClient
        ' Each call builds a new client with the client's default binding, and only the address
        ' differs; this lets NoServerIsAnError point the same client type at another port.
        Return New HouseSettingsClient(HouseSettingsClient.CreateDefaultBinding, New EndpointAddress(address))
    End Function

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own client and runs
    ''' AddLampAndFan again.
    ''' </summary>
    Private ReadOnly Service As HouseSettingsClient = Client(Address)

    Public Sub New(fixture As ServerFixture)
        ' The assertions below expect this data: zone 1 holds lamp and fan, zone 2 holds no plug,
        ' and the lamp has used 120 Wh while the fan has used nothing.
        AddLampAndFan()
    End Sub

    <Fact>
    Public Sub GetZonesListsTheZoneIDs()
        Assert.Equal({"1", "2"}, Service.GetZones())
    End Sub

    <Fact>
    Public Sub GetPlugsListsTheZonesPlugs()
        ' The service's plug order is not relied on; sorting the id:name pairs makes the
        ' comparison stable.
        Assert.Equal({"fan:Fan", "lamp:Lamp"}, Service.GetPlugs(1).Select(Function(p) p.id & ":" & p.name).OrderBy(Function(s) s))
        Assert.Empty(Service.GetPlugs(2))
    End Sub

    <Fact>
    Public Sub EnergiesOfHomeZoneAndPlug()
        ' Home, zone 1 and lamp all give 120 Wh, compared to 6 decimals, so the whole home energy
        ' comes from the lamp.
        Assert.Equal(120.0, Service.GetHomeEnergy(), 6)
        Assert.Equal(120.0, Service.GetZoneEnergy(1), 6)
        Assert.Equal(120.0, Service.GetPlugEnergy("lamp"), 6)
        Assert.Equal(0.0, Service.GetPlugEnergy("fan"))
    End Sub

    <Fact>
    Public Sub PlugOnAndOffSwitchTheDeviceAndLogEnergy()
        ' The lamp is device unit 3; DeviceOutput returns what the device side printed during the
        ' call.
        Assert.Contains("unit 3 TurnOn", DeviceOutput(Sub() Service.PlugON("lamp", 1)))
        Assert.True(LampStatus())
        Assert.Contains("unit 3 TurnOff", DeviceOutput(Sub() Service.PlugOFF("lamp", 1)))
        Assert.False(LampStatus())
        Assert.Equal({True, False, True, False}, LampLog())
    End Sub

    <Fact>
    Public Sub NoServerIsAnError()
        ' A port nothing listens on.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        ' Port 0 makes the OS pick a free port, and stopping the listener frees it again, so a
        ' connection there is refused and WCF raises EndpointNotFoundException.
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        ' The port swap works only while Address contains ":8000"; otherwise the address is
        ' unchanged and the call would reach the running server.
        Assert.Throws(Of EndpointNotFoundException)(Function() Client(Address.Replace(":8000", ":" & port)).GetZones())
    End Sub
End Class

''' <summary>
''' Main as the user drives it, with the service started and stopped here.
''' </summary>
Public Class MainTests

    ' Runs the action, closing each message box it shows; returns how many it showed.
    Private Shared Function MessagesShown(ByVal action As Action) As Integer
        Dim shown = 0
        ' On each 200 ms tick, every open modal form is counted and closed, so an action blocked
        ' in a message box returns and the count equals the messages shown.
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        ' ToList copies the forms first, because closing one
                                        ' changes Application.OpenForms during the loop.
                                        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
                                            shown += 1
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub OnAndOffBeforeConnectDoNothing_ServiceErrorsAreShown()
        Using form As New Main
            form.Show()
            ' No closer runs here, so if On or Off showed a message box before Connect, the test
            ' would block.
            form.btnOn.PerformClick()
            form.btnOff.PerformClick()

            AddLampAndFan()
            ' The server is started here rather than by a fixture, so it can be stopped while the
            ' form is still connected.
            Dim server = StartServer(Sub() HouseSettingsClientTests.Client(HouseSettingsClientTests.Address).GetZones())
            Try
                ' "Connected"
                Assert.Equal(1, MessagesShown(Sub() form.btnConnect.PerformClick()))
            Finally
                ' After disposal, each of the three actions below must fail against the stopped
                ' service and show exactly one error message.
                server.Dispose()
            End Try
            ' the service is gone
            Assert.Equal(1, MessagesShown(Sub() form.cmbPlugs.SelectedIndex = 0))
            Assert.Equal(1, MessagesShown(Sub() form.cmbZones.SelectedIndex = 1))
            Assert.Equal(1, MessagesShown(Sub() form.btnOn.PerformClick()))
        End Using
    End Sub
End Class
