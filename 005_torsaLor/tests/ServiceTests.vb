Imports System.Web.Services.Protocols
Imports talraTro_Mobile.solneTiaServer
Imports Xunit

''' <summary>
''' The SOAP service in the test process; the client's first use is making 001's proxy.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    ''' <summary>
    ''' The service is started once for the whole test class. StartServer's first use builds a
    ''' GetHouseSettings proxy and disposes of it right away, so Mono's System.Web is loaded while
    ''' the application's configuration system is saved. That system is put back before any test
    ''' opens talraTroEntities.
    ''' </summary>
    Private ReadOnly Server As torsaLor_Server.Server = StartServer(Sub() Call New GetHouseSettings().Dispose())

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes of the class fixture after the last test of ServiceTests, and that closes
        ' the service.
        Server.Dispose()
    End Sub
End Class

''' <summary>
''' The service's operations, called through 001's proxy GetHouseSettings.
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' xUnit builds a new ServiceTests for each test, so each test gets a fresh proxy.
    ''' </summary>
    Private ReadOnly Service As New GetHouseSettings()

    Public Sub New(fixture As ServerFixture)
        ' The constructor runs before each test, so every test starts from the same lamp, fan and
        ' two zones, whatever an earlier test switched or logged.
        AddLampAndFan()
    End Sub

    <Fact>
    Public Sub GetZonesListsTheZoneIDs()
        Assert.Equal({"1", "2"}, Service.GetZones())
    End Sub

    <Fact>
    Public Sub GetPlugsListsTheZonesPlugs()
        Dim plugs = Service.GetPlugs(1, True)
        ' The order in which GetPlugs returns plugs is not checked, because the id:name pairs are
        ' sorted before they are compared.
        Assert.Equal({"fan:Fan", "lamp:Lamp"}, plugs.Select(Function(p) p.id & ":" & p.name).OrderBy(Function(s) s))
        Assert.Empty(Service.GetPlugs(2, True))
    End Sub

    <Fact>
    Public Sub EnergiesComeFromTheLog()
        Dim energy As Double, specified As Boolean
        Service.GetHomeEnergy(energy, specified)
        ' The lamp is 60 W and was on for the 2 hours between its logged on and off, so 60 × 2 =
        ' 120. The fan was never on and adds 0, and zone 1 holds both plugs, so the zone gives the
        ' same 120.
        Assert.Equal(120.0, energy, 6)
        Service.GetZoneEnergy(1, True, energy, specified)
        Assert.Equal(120.0, energy, 6)
        Service.GetPlugEnergy("fan", energy, specified)
        Assert.Equal(0.0, energy)
    End Sub

    <Fact>
    Public Sub PlugOnAndOffSwitchTheDeviceAndLogEnergy()
        Assert.Contains("house 0 unit 3 TurnOn", DeviceOutput(Sub() Service.PlugON("lamp", 1, True)))
        Assert.True(LampStatus())
        Assert.Contains("house 0 unit 3 TurnOff", DeviceOutput(Sub() Service.PlugOFF("lamp", 1, True)))
        Assert.False(LampStatus())
        ' LampLog is ordered by DATE: the two seeded entries (on, off) come first, then this
        ' test's on and off.
        Assert.Equal({True, False, True, False}, LampLog())
    End Sub

    <Fact>
    Public Sub PlugOnForAPlugAlreadyOnLogsAndSendsNothing()
        Service.PlugON("lamp", 1, True)
        ' The second PlugON finds the lamp already on. It prints nothing and logs nothing, so only
        ' the first call's True follows the seeded two.
        Assert.Equal("", DeviceOutput(Sub() Service.PlugON("lamp", 1, True)))
        Assert.Equal({True, False, True}, LampLog())
    End Sub

    <Fact>
    Public Sub UnknownPlugIsAFault()
        Dim energy As Double, specified As Boolean
        ' ThrowsAny also accepts subclasses of SoapException.
        Assert.ThrowsAny(Of SoapException)(Sub() Service.GetPlugEnergy("none", energy, specified))
        Assert.ThrowsAny(Of SoapException)(Sub() Service.PlugON("none", 1, True))
    End Sub
End Class
