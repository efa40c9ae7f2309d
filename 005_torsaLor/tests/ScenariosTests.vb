Imports System.IO
Imports System.Windows.Forms
Imports torsaLor.talraTroModel
Imports Xunit

''' <summary>
''' The scenarios: the WF_Scenarios dialog driven as a user would, and ScenariosMonitor with ScenarioCl
''' switching plugs at the scheduled second (WinForms timers: the tests run the message loop).
''' </summary>
Public Class ScenariosTests
    Implements IDisposable

    ' The X10 stand-in prints each command it is sent.
    Private ReadOnly Sent As New StringWriter
    ''' <summary>
    ''' Field initializers run before the constructor redirects the console, so this keeps the real
    ''' Console.Out for Dispose to restore.
    ''' </summary>
    Private ReadOnly ConsoleOut As TextWriter = Console.Out

    Public Sub New()
        EmptyTables()
        ' Everything printed during a test, including the commands sent to devices, goes into
        ' Sent, which the last test searches.
        Console.SetOut(Sent)
    End Sub

    ' Restores the console and closes notifications still showing.
    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(ConsoleOut)
        ' ToList copies the forms first, because disposing one removes it from OpenForms during
        ' the loop.
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
    End Sub

    ' A whole second some seconds from now, for a scenario's TIME.
    Private Shared Function Soon(seconds As Integer) As Date
        Dim t = Date.Now.AddSeconds(seconds)
        ' With now at 10:00:00.700 and seconds 4, t is 10:00:04.700, and removing the 700 ms gives
        ' 10:00:04.000.
        Return t.AddMilliseconds(-t.Millisecond)
    End Function

    ' Runs the message loop until past the scenario's second.
    Private Shared Sub PumpPast(t As Date)
        ' The loop runs until 1.2 s past t; with t 3.4 s away, it pumps for 4.6 s.
        Pump((t - Date.Now).TotalSeconds + 1.2)
    End Sub

    ' A scenario with one unit per plug, in the plug's zone.
    Private Shared Sub AddScenario(id As Integer, action As String, time As Date, enabled As Boolean, ParamArray plugIDs As String())
        Using db As New talraTroEntities
            Dim s = SCENARIOS.CreateSCENARIOS(id, action, time, enabled)
            For i = 0 To plugIDs.Length - 1
                Dim plugID = plugIDs(i)
                ' The zone is read through the plug's ZONES; First throws when the plug ID is not
                ' in PLUGS, so plugs must be added before their scenarios.
                Dim zone = (From c In db.PLUGS Where c.ID = plugID Select zoneID = c.ZONES.ID).First
                ' Unit IDs are id * 10 + i, so scenario 2 with three plugs gets 20, 21 and 22; the
                ' IDs stay distinct while each scenario has at most ten plugs.
                s.SCENARIO_UNITS.Add(SCENARIO_UNITS.CreateSCENARIO_UNITS(id * 10 + i, plugID, zone))
            Next
            db.AddToSCENARIOSSet(s)
            db.SaveChanges()
        End Using
    End Sub

    Private Shared Function Texts(panel As Control) As String()
        ' The captions are returned in control order, so the assertions also check the order of
        ' the buttons.
        Return panel.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray
    End Function

    <Fact>
    Public Sub ScenariosDialog_AddSaveWithActivePlugOpenDelete()
        AddPlug("P1", 2, 60, 3, False)
        ' NewPlugID and iZone are Shared and set before the form is created, and they decide which
        ' plug the form offers as the active plug.
        WF_Scenarios.NewPlugID = "P1"
        WF_Scenarios.iZone = 2
        ' Only this value's time of day is compared below, so its date part has no effect.
        Dim at As New Date(2024, 1, 1, 7, 30, 0)
        Using frm As New WF_Scenarios
            frm.Show()
            Assert.Equal("Active Plug: Plug P1", frm.txtActivePlugID.Text)

            frm.btnAdd.PerformClick()
            frm.txt_action.Text = "ON"
            frm.txt_time.Value = at
            frm.chcEnabled.Checked = True
            ' The active plug is added to the scenario being edited and becomes its one unit.
            frm.btnActivePlug.PerformClick()
            frm.btnSave.PerformClick()
            ' opened and saved again, e.g. after changing the time
            CType(frm.pnl_scenarios.Controls(0), Button).PerformClick()
            frm.btnSave.PerformClick()
            Using db As New talraTroEntities
                Dim s = db.SCENARIOSSet.Include("SCENARIO_UNITS").Single
                Assert.Equal({"1", "ON", at.TimeOfDay.ToString, "True"}, {s.ID.ToString, s.ACTION, s.TIME.TimeOfDay.ToString, s.ENABLED.ToString})
                Dim u = s.SCENARIO_UNITS.Single
                Assert.Equal({"P1", "2"}, {u.PLUG_ID, u.ZONE_ID.ToString})
            End Using
            Assert.Equal({"Scenario 1"}, Texts(frm.pnl_scenarios))
            Assert.Equal({"Plug P1"}, Texts(frm.pnl_plugs))

            ' a second scenario, then the first opened again
            frm.btnAdd.PerformClick()
            frm.txt_action.Text = "OFF"
            frm.btnSave.PerformClick()
            Assert.Equal({"Scenario 1", "Scenario 2"}, Texts(frm.pnl_scenarios))
            CType(frm.pnl_scenarios.Controls(0), Button).PerformClick()
            Assert.Equal({"ON", at.TimeOfDay.ToString, "True"}, {frm.txt_action.Text, frm.txt_time.Value.TimeOfDay.ToString, frm.chcEnabled.Checked.ToString})
            Assert.Equal({"Plug P1"}, Texts(frm.pnl_plugs))

            ' Deleting the open scenario removes its button, empties the plug list, disables Save
            ' and removes its unit from the database.
            frm.btnDelete.PerformClick()
            Assert.Equal({"Scenario 2"}, Texts(frm.pnl_scenarios))
            Assert.Empty(frm.pnl_plugs.Controls)
            Assert.False(frm.btnSave.Enabled)
            Using db As New talraTroEntities
                ' Scenario 2 keeps ID 2 after scenario 1 is deleted, and the only unit left
                ' belongs to it.
                Assert.Equal(2, db.SCENARIOSSet.Single.ID)
                Assert.Equal(2, db.SCENARIO_UNITSSet.Single.SCENARIOS.ID)
            End Using
        End Using
    End Sub

    ' A scenario disabled in the dialog stops switching once the dialog closes.
    <Fact>
    Public Sub ClosingTheDialogRestartsTheMonitor()
        ' Six seconds leave room for the dialog steps before the scenario's second comes.
        Dim t = Soon(6)
        AddPlug("P1", 1, 60, 3, False)
        AddPlug("P2", 1, 60, 5, False)
        AddScenario(1, "ON", t, True, "P2")
        ' as WUCHomeSettings.StartScenarios
        Constants.MonScenarios = New ScenariosMonitor
        ' The monitor is stored in Constants.MonScenarios before the dialog opens, so the dialog
        ' acts on this instance.
        Constants.MonScenarios.StartScenarios()
        WF_Scenarios.NewPlugID = "P1"
        WF_Scenarios.iZone = 1
        Using frm As New WF_Scenarios
            frm.Show()
            ' scenario 1 disabled, scenario 2 added for the active plug
            CType(frm.pnl_scenarios.Controls(0), Button).PerformClick()
            frm.chcEnabled.Checked = False
            frm.btnSave.PerformClick()
            frm.btnAdd.PerformClick()
            frm.txt_action.Text = "ON"
            frm.txt_time.Value = t
            frm.chcEnabled.Checked = True
            frm.btnActivePlug.PerformClick()
            frm.btnSave.PerformClick()
            frm.btnExit.PerformClick()
        End Using
        ' Both results depend on the monitor acting on the dialog's saved state: scenario 2
        ' switches P1 on, and the disabled scenario 1 leaves P2 off with no ENERGY row.
        PumpPast(t)
        ' Stopping the monitor keeps its timer from switching plugs in later tests.
        Constants.MonScenarios.StopScenarios()

        Assert.True(Plug("P1").STATUS)
        Assert.False(Plug("P2").STATUS)
        Assert.Empty(Plug("P2").ENERGY)
    End Sub

    ' The message loop is busy through the scenario's second, so no tick falls in it.
    <Fact>
    Public Sub ATickAfterTheScenariosSecondStillRunsIt()
        Dim t = Soon(3)
        AddPlug("P1", 1, 60, 3, False)
        AddScenario(1, "ON", t, True, "P1")
        Dim monitor As New ScenariosMonitor
        Try
            monitor.StartScenarios()
            ' Sleep blocks this thread, so no timer tick can run until 1.5 s after t; Pump then
            ' lets a late tick through, and P1 must still be switched.
            Threading.Thread.Sleep(t.AddSeconds(1.5) - Date.Now)
            Pump(1.5)
        Finally
            monitor.StopScenarios()
        End Try

        Assert.True(Plug("P1").STATUS)
    End Sub

    <Fact>
    Public Sub AtItsSecondAnEnabledScenarioSwitchesItsPlugs_AStoppedOneDoesNothing()
        Dim t = Soon(4)
        AddPlug("P1", 1, 60, 3, False)
        AddPlug("P2", 2, 60, 5, False)
        ' P3 starts on, so scenario 2's OFF has a change to make.
        AddPlug("P3", 2, 60, 7, True)
        AddPlug("P4", 1, 60, 9, False)
        AddScenario(1, "ON", t, True, "P1", "P2")
        AddScenario(2, "OFF", t, True, "P3")
        ' disabled: the monitor leaves it out; started and stopped by hand
        AddScenario(3, "ON", t, False, "P4")
        Dim stopped As New ScenarioCl(3)
        ' A ScenarioCl started and stopped by hand must leave nothing running, which P4 staying
        ' off and unit 9 never being sent confirm.
        stopped.StartMonitoring()
        stopped.StopMonitoring()

        Dim signals As New List(Of String)
        Dim onSignal As ScenariosMonitor.PlugONEventHandler = Sub(zone, plugID) signals.Add("ON " & zone & " " & plugID)
        Dim offSignal As ScenariosMonitor.PlugOFFEventHandler = Sub(zone, plugID) signals.Add("OFF " & zone & " " & plugID)
        ' The events are Shared, so the handlers are removed in Finally to keep them from
        ' collecting across tests.
        AddHandler ScenariosMonitor.PlugON, onSignal
        AddHandler ScenariosMonitor.PlugOFF, offSignal
        ' a monitor started and stopped before forwards nothing
        Dim earlier As New ScenariosMonitor
        ' If a stopped monitor still forwarded events, signals would hold duplicates and the exact
        ' three-entry match would fail.
        earlier.StartScenarios()
        earlier.StopScenarios()
        Dim monitor As New ScenariosMonitor
        Try
            monitor.StartScenarios()
            PumpPast(t)
        Finally
            monitor.StopScenarios()
            RemoveHandler ScenariosMonitor.PlugON, onSignal
            RemoveHandler ScenariosMonitor.PlugOFF, offSignal
        End Try

        ' Each switched plug must have exactly one ENERGY row whose ACTION equals its new status.
        For Each p In {("P1", True), ("P2", True), ("P3", False)}
            Dim plug = TestData.Plug(p.Item1)
            Assert.Equal(p.Item2, plug.STATUS)
            Assert.Equal(p.Item2, plug.ENERGY.Single.ACTION)
        Next
        Assert.False(Plug("P4").STATUS)
        Assert.Empty(Plug("P4").ENERGY)

        Dim commands = Sent.ToString
        ' The house is the zone minus one (zone 1 gives house 0, zone 2 gives house 1), and the
        ' unit is the plug's number from AddPlug: 3, 5 and 7.
        Assert.Contains("house 0 unit 3 TurnOn", commands)
        Assert.Contains("house 1 unit 5 TurnOn", commands)
        Assert.Contains("house 1 unit 7 TurnOff", commands)
        Assert.DoesNotContain("unit 9", commands)
        ' The signals are sorted because the order between scenarios firing in the same second is
        ' not fixed.
        Assert.Equal({"OFF 2 P3", "ON 1 P1", "ON 2 P2"}, signals.OrderBy(Function(s) s))

        ' Notifications are found as Labels on the open forms; each scenario shows its Scheduler
        ' title and one line per unit, naming the plug's unit number, not its ID.
        Dim shown = System.Windows.Forms.Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.OfType(Of Label)).Select(Function(l) l.Text).ToList
        Assert.Contains("Scheduler 1", shown)
        Assert.Contains("The device in zone 1 with the ID 3 is ON.", shown)
        Assert.Contains("The device in zone 2 with the ID 5 is ON.", shown)
        Assert.Contains("Scheduler 2", shown)
        Assert.Contains("The device in zone 2 with the ID 7 is OFF.", shown)
    End Sub

End Class
