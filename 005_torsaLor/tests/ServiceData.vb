Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports torsaLor.talraTroModel

''' <summary>
''' The SOAP service started in the test process, as torsaLorServer starts it, and the data its tests
''' use: shared by the service tests through 001's proxy and through the phone's HouseSettingsClient.
''' </summary>
Friend Module ServiceData

    ''' <summary>
    ''' Opens the service, then runs the client's first use of it, firstUse.
    ''' </summary>
    Function StartServer(ByVal firstUse As Action) As torsaLor.torsaLor_Server.Server
        Dim server As torsaLor.torsaLor_Server.Server = Nothing
        ' Server waits for Enter once the service is open: an empty input lets it return. It opens on
        ' a thread of its own, as in torsaLorServer: under Mono that leaves a transaction open on the
        ' opening thread, which the tests' queries would otherwise join.
        Console.SetIn(New StringReader(""))
        Dim opening As New Thread(Sub() server = New torsaLor.torsaLor_Server.Server())
        opening.Start()
        opening.Join()
        ' Mono's System.Web, which 001's proxy and the service's first request load, puts a
        ' configuration system of its own in place of the application's, one that doesn't read this
        ' config file (talraTroEntities would not be found): the first use is made here and the
        ' application's system put back.
        Dim configSystem = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim appConfig = configSystem.GetValue(Nothing)
        firstUse()
        configSystem.SetValue(Nothing, appConfig)
        Return server
    End Function

    ''' <summary>
    ''' Zone 1: lamp (60 W, code 3) on from 8:00 to 10:00 yesterday and fan (100 W, code 4) never on;
    ''' zone 2 is empty.
    ''' </summary>
    Sub AddLampAndFan()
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

    ''' <summary>
    ''' Runs the call and returns what the device stand-ins printed meanwhile.
    ''' </summary>
    Function DeviceOutput(ByVal thecall As Action) As String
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

    Function LampLog() As List(Of Boolean)
        Using db As New talraTroEntities
            Return (From e In db.ENERGY Where e.PLUG_ID = "lamp" Order By e.DATE Select e.ACTION).ToList()
        End Using
    End Function

    Function LampStatus() As Boolean
        Using db As New talraTroEntities
            Return (From p In db.PLUGS Where p.ID = "lamp").First.STATUS
        End Using
    End Function

End Module
