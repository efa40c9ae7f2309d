Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.ServiceModel
Imports System.Threading
Imports talraTro_Mobile
Imports torsaLor.talraTroModel
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The torsaLor service, started in the test process as torsaLorServer starts it.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Private Server As torsaLor.torsaLor_Server.Server

    Public Sub New()
        ' Server waits for Enter once the service is open: an empty input lets it return. It opens on a
        ' thread of its own: under Mono that leaves a transaction open on the opening thread, which the
        ' tests' queries would otherwise join.
        Console.SetIn(New StringReader(""))
        Dim opening As New Thread(Sub() Server = New torsaLor.torsaLor_Server.Server())
        opening.Start()
        opening.Join()
        ' The service's first request loads Mono's System.Web, which puts a configuration system of its
        ' own in place of the application's, one that doesn't read this config file (talraTroEntities
        ' would not be found): a first call is made here and the application's system put back.
        Dim configSystem = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim appConfig = configSystem.GetValue(Nothing)
        HouseSettingsClientTests.Client(HouseSettingsClientTests.Address).GetZones()
        configSystem.SetValue(Nothing, appConfig)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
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
        Return New HouseSettingsClient(HouseSettingsClient.CreateDefaultBinding, New EndpointAddress(address))
    End Function

    Private ReadOnly Service As HouseSettingsClient = Client(Address)

    ' Zone 1: lamp (60 W, code 3) on from 8:00 to 10:00 yesterday and fan (100 W, code 4) never on; zone 2 is empty.
    Public Sub New(fixture As ServerFixture)
        Using db As New talraTroEntities
            For Each table In {"ENERGY", "PLUGS", "ZONES"}
                db.ExecuteStoreCommand("DELETE FROM " & table)
            Next
            Dim zone1 = ZONES.CreateZONES(1, 1)
            db.AddToZONES(ZONES.CreateZONES(2, 1))
            Dim lamp = PLUGS.CreatePLUGS("lamp", "Lamp", 60, 3, False)
            lamp.ENERGY.Add(ENERGY.CreateENERGY("lamp", Date.Today.AddHours(-16), True))
            lamp.ENERGY.Add(ENERGY.CreateENERGY("lamp", Date.Today.AddHours(-14), False))
            zone1.PLUGS.Add(lamp)
            zone1.PLUGS.Add(PLUGS.CreatePLUGS("fan", "Fan", 100, 4, False))
            db.AddToZONES(zone1)
            db.SaveChanges()
        End Using
    End Sub

    ' Runs the call and returns what the device stand-in printed meanwhile.
    Private Shared Function DeviceOutput(ByVal thecall As Action) As String
        Dim saved = Console.Out
        Dim printed As New StringWriter()
        Console.SetOut(printed)
        Try
            thecall()
        Finally
            Console.SetOut(saved)
        End Try
        Return printed.ToString()
    End Function

    Private Shared Function LampStatus() As Boolean
        Using db As New talraTroEntities
            Return (From p In db.PLUGS Where p.ID = "lamp").First.STATUS
        End Using
    End Function

    <Fact>
    Public Sub GetZonesListsTheZoneIDs()
        Assert.Equal({"1", "2"}, Service.GetZones())
    End Sub

    <Fact>
    Public Sub GetPlugsListsTheZonesPlugs()
        Assert.Equal({"fan:Fan", "lamp:Lamp"}, Service.GetPlugs(1).Select(Function(p) p.id & ":" & p.name).OrderBy(Function(s) s))
        Assert.Empty(Service.GetPlugs(2))
    End Sub

    <Fact>
    Public Sub EnergiesOfHomeZoneAndPlug()
        Assert.Equal(120.0, Service.GetHomeEnergy(), 6)
        Assert.Equal(120.0, Service.GetZoneEnergy(1), 6)
        Assert.Equal(120.0, Service.GetPlugEnergy("lamp"), 6)
        Assert.Equal(0.0, Service.GetPlugEnergy("fan"))
    End Sub

    <Fact>
    Public Sub PlugOnAndOffSwitchTheDeviceAndLogEnergy()
        Assert.Contains("unit 3 TurnOn", DeviceOutput(Sub() Service.PlugON("lamp", 1)))
        Assert.True(LampStatus())
        Assert.Contains("unit 3 TurnOff", DeviceOutput(Sub() Service.PlugOFF("lamp", 1)))
        Assert.False(LampStatus())
        Using db As New talraTroEntities
            Assert.Equal({True, False, True, False}, From e In db.ENERGY Where e.PLUG_ID = "lamp" Order By e.DATE Select e.ACTION)
        End Using
    End Sub

    <Fact>
    Public Sub NoServerIsAnError()
        ' A port nothing listens on.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Assert.Throws(Of EndpointNotFoundException)(Function() Client(Address.Replace(":8000", ":" & port)).GetZones())
    End Sub
End Class
