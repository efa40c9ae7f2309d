Imports System.Windows.Forms
Imports torsaLor.talraTroModel

''' <summary>
''' Data for the scenario and energy panel tests, written through the model, and the message loop
''' their WinForms timers need.
''' </summary>
Friend Module TestData

    ' Empties the tables these tests use, child tables first.
    Sub EmptyTables()
        Using db As New talraTroEntities
            For Each table In {"SCENARIO_UNITS", "SCENARIOS", "ENERGY", "PLUGS", "ZONES"}
                db.ExecuteStoreCommand("DELETE FROM " & table)
            Next
        End Using
    End Sub

    ' A plug in zone (0: in none) with the given watts, device code and status, switched on and off at the given times in turn.
    Sub AddPlug(id As String, zone As Integer, watt As Decimal, code As Integer, status As Boolean, ParamArray onOff As Date())
        Using db As New talraTroEntities
            Dim p = PLUGS.CreatePLUGS(id, "Plug " & id, watt, code, status)
            db.AddToPLUGS(p)
            If zone > 0 Then p.ZONES = If((From z In db.ZONES Where z.ID = zone).FirstOrDefault, ZONES.CreateZONES(zone, 1))
            For i = 0 To onOff.Length - 1
                p.ENERGY.Add(ENERGY.CreateENERGY(id, onOff(i), i Mod 2 = 0))
            Next
            db.SaveChanges()
        End Using
    End Sub

    ' The plug as saved, with its ENERGY rows.
    Function Plug(id As String) As PLUGS
        Using db As New talraTroEntities
            Return (From c In db.PLUGS.Include("ENERGY") Where c.ID = id).First
        End Using
    End Function

    ' Runs the message loop (timers, forms) for the given seconds.
    Sub Pump(seconds As Double)
        Dim until = Date.Now.AddSeconds(seconds)
        Do While Date.Now < until
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

End Module
