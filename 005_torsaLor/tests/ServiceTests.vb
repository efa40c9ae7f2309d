Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Web.Services.Protocols
Imports talraTro_Mobile.solneTiaServer
Imports torsaLor.talraTroModel
Imports Xunit

''' <summary>
''' The SOAP service, started in the test process as torsaLorServer starts it.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Private Server As torsaLor_Server.Server

    Public Sub New()
        ' Server waits for Enter once the service is open: an empty input lets it return. It opens on
        ' a thread of its own, as in torsaLorServer: under Mono that leaves a transaction open on the
        ' opening thread, which the tests' queries would otherwise join.
        Console.SetIn(New StringReader(""))
        Dim opening As New Thread(Sub() Server = New torsaLor_Server.Server())
        opening.Start()
        opening.Join()
        ' Mono's System.Web, which 001's proxy loads, puts a configuration system of its own in place
        ' of the application's, one that doesn't read this config file (talraTroEntities would not be
        ' found): a first proxy is made here and the application's system put back.
        Dim configSystem = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim appConfig = configSystem.GetValue(Nothing)
        Call New GetHouseSettings().Dispose()
        configSystem.SetValue(Nothing, appConfig)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub
End Class

''' <summary>
''' The service's operations, called through 001's proxy GetHouseSettings.
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly Service As New GetHouseSettings()

    ' Zone 1: lamp (60 W, code 3) on from 8:00 to 10:00 yesterday and fan (100 W, code 4) never on; zone 2 is empty.
    Public Sub New(fixture As ServerFixture)
        Using db As New talraTroEntities
            db.ExecuteStoreCommand("DELETE FROM ENERGY")
            db.ExecuteStoreCommand("DELETE FROM PLUGS")
            db.ExecuteStoreCommand("DELETE FROM ZONES")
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

    ' Runs the call and returns what the device stand-ins printed meanwhile.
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

    Private Shared Function LampLog() As List(Of Boolean)
        Using db As New talraTroEntities
            Return (From e In db.ENERGY Where e.PLUG_ID = "lamp" Order By e.DATE Select e.ACTION).ToList()
        End Using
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
        Dim plugs = Service.GetPlugs(1, True)
        Assert.Equal({"fan:Fan", "lamp:Lamp"}, plugs.Select(Function(p) p.id & ":" & p.name).OrderBy(Function(s) s))
        Assert.Empty(Service.GetPlugs(2, True))
    End Sub

    <Fact>
    Public Sub EnergiesComeFromTheLog()
        Dim energy As Double, specified As Boolean
        Service.GetHomeEnergy(energy, specified)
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
        Assert.Equal({True, False, True, False}, LampLog())
    End Sub

    <Fact>
    Public Sub PlugOnForAPlugAlreadyOnLogsAndSendsNothing()
        Service.PlugON("lamp", 1, True)
        Assert.Equal("", DeviceOutput(Sub() Service.PlugON("lamp", 1, True)))
        Assert.Equal({True, False, True}, LampLog())
    End Sub

    <Fact>
    Public Sub UnknownPlugIsAFault()
        Dim energy As Double, specified As Boolean
        Assert.ThrowsAny(Of SoapException)(Sub() Service.GetPlugEnergy("none", energy, specified))
        Assert.ThrowsAny(Of SoapException)(Sub() Service.PlugON("none", 1, True))
    End Sub
End Class
