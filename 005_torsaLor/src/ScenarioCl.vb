''' <summary>
''' Loads one scheduled scenario from the database (its action, its time of day, and the plugs with
''' their zones) and switches those plugs when that time arrives, polling once a second with a
''' timer. The constructor fills PlugsList and ZonesID together, and StartMonitoring seeds LastTick
''' before the first tick. On the firing tick each plug is reread in a fresh context. Only a plug
''' not already in the target state gets a status change, an ENERGY record, an x10Controlling
''' command, a shared event and a notification.
''' </summary>
Public Class ScenarioCl
    Implements IDisposable

    Public Property ScenarioID As Integer
    Public Property ScenarioACTION As String
    Public Property ScenarioTIME As DateTime

    ''' <summary>
    ''' Parallel to ZonesID: entry i of ZonesID is the zone of plug i, and the tick's Counter relies
    ''' on that pairing.
    ''' </summary>
    Private PlugsList As List(Of talraTroModel.PLUGS)
    Private ZonesID As List(Of Integer)
    Private TimerMonitor As Timer
    ''' <summary>
    ''' The second of the previous tick, or the start of monitoring.
    ''' </summary>
    Private LastTick As DateTime

    ''' <summary>
    ''' Shared, so a handler receives switches from every scenario instance, told apart only by zone
    ''' and plug ID.
    ''' </summary>
    Public Shared Event PlugON(ByVal ZoneID As Integer, ByVal PlugID As String)
    Public Shared Event PlugOFF(ByVal ZoneID As Integer, ByVal PlugID As String)

    Public Sub New(ByVal ScenarioID As Integer)
        Me.ScenarioID = ScenarioID

        PlugsList = New List(Of talraTroModel.PLUGS)
        ZonesID = New List(Of Integer)

        Using myentities As New talraTroModel.talraTroEntities
            ' First throws when no scenario has this ID, so construction fails for an unknown ID.
            Dim myScenario = (From c In myentities.SCENARIOSSet
                              Where c.ID = ScenarioID
                              Select c).First

            Me.ScenarioACTION = myScenario.ACTION
            ' The tick uses only the hour, minute and second of this value, never its date.
            Me.ScenarioTIME = myScenario.TIME
        End Using

        Using myentities As New talraTroModel.talraTroEntities
            Dim myscenario_units = (From c In myentities.SCENARIO_UNITSSet
                                    Where c.SCENARIOS.ID = ScenarioID
                                    Select c)

            ' Read to the end first: the plug query below runs on the same connection.
            For Each scenariounit In myscenario_units.ToList
                Dim myplugid As String = (scenariounit.PLUG_ID)
                Dim myzoneid As Integer = (scenariounit.ZONE_ID)

                ' A unit whose plug ID matches no plug makes First throw and stops construction.
                Dim myPlug = (From c1 In myentities.PLUGS
                              Where c1.ID = myplugid
                              Select c1).First

                Me.PlugsList.Add(myPlug)
                Me.ZonesID.Add(myzoneid)
            Next
        End Using

        TimerMonitor = New Timer()
        TimerMonitor.Interval = 1000
        AddHandler TimerMonitor.Tick, AddressOf TimerMonitor_Tick
    End Sub

    Public Sub StartMonitoring()
        ' Seeding with now means a scheduled second already passed today waits until tomorrow.
        LastTick = DateTime.Now
        TimerMonitor.Start()
    End Sub

    Private Sub TimerMonitor_Tick(sender As Object, e As EventArgs)
        Dim timescenario As TimeSpan = New TimeSpan(Me.ScenarioTIME.Hour, Me.ScenarioTIME.Minute, Me.ScenarioTIME.Second)
        ' The scheduled second next after the previous tick.
        Dim timestart As DateTime = LastTick.Date.Add(timescenario)
        ' With the schedule at 07:30:00 and LastTick at 07:30:00, the first candidate is not
        ' later, so the next candidate becomes tomorrow's 07:30:00 and the same second cannot fire
        ' twice.
        If timestart <= LastTick Then timestart = timestart.AddDays(1)
        Dim Counter As Integer
        Dim timeend As TimeSpan = New TimeSpan(DateAndTime.Now.Hour, DateAndTime.Now.Minute, DateAndTime.Now.Second)
        ' Rebuilt from whole hours, minutes and seconds, so the fraction of a second is dropped
        ' and comparisons work per second.
        LastTick = DateAndTime.Now.Date.Add(timeend)

        ' Fires on the first tick in or after the scheduled second, e.g. 07:30:00 at a tick at
        ' 07:30:00, or at 07:30:01 when no tick fell in 07:30:00; a later tick in the same second
        ' does nothing.
        If (timestart <= LastTick) Then
            Counter = 0

            For Each plug In Me.PlugsList
                ' Any action other than "ON" is handled as switching off.
                If Me.ScenarioACTION = "ON" Then
                    Using myentities As New talraTroModel.talraTroEntities
                        Dim myplug = (From c In myentities.PLUGS
                                        Where c.ID = plug.ID
                                        Select c).First

                        ' A plug already on is skipped, so no duplicate ENERGY row, command or
                        ' event is produced.
                        If myplug.STATUS = False Then
                            myplug.STATUS = True

                            Dim myenergy As New talraTroModel.ENERGY
                            myenergy.ACTION = True
                            myenergy.DATE = DateTime.Now

                            myplug.ENERGY.Add(myenergy)
                            ' Saved before the command and event, so a handler that rereads the
                            ' plug sees the new status.
                            myentities.SaveChanges()

                            x10Controlling.PlugON(Me.ZonesID(Counter), plug.CODE)
                            RaiseEvent PlugON(Me.ZonesID(Counter), plug.ID)

                            Dim mynot As New Notification("Scheduler " + Me.ScenarioID.ToString(), "The device in zone " + Me.ZonesID(Counter).ToString() + " with the ID " + plug.CODE.ToString() + " is ON.", "talraTro_Icon.png")
                        End If
                    End Using
                Else
                    Using myentities As New talraTroModel.talraTroEntities
                        Dim myplug = (From c In myentities.PLUGS
                                Where c.ID = plug.ID
                                Select c).First

                        If myplug.STATUS = True Then
                            myplug.STATUS = False

                            Dim myenergy As New talraTroModel.ENERGY
                            myenergy.ACTION = False
                            myenergy.DATE = DateTime.Now

                            myplug.ENERGY.Add(myenergy)
                            myentities.SaveChanges()

                            x10Controlling.PlugOFF(Me.ZonesID(Counter), plug.CODE)
                            RaiseEvent PlugOFF(Me.ZonesID(Counter), plug.ID)

                            Dim mynot As New Notification("Scheduler " + Me.ScenarioID.ToString(), "The device in zone " + Me.ZonesID(Counter).ToString() + " with the ID " + plug.CODE.ToString() + " is OFF.", "talraTro_Icon.png")
                        End If
                    End Using
                End If

                ' Advances for every plug, switched or skipped, which keeps it aligned with
                ' ZonesID.
                Counter = Counter + 1
            Next
        End If
    End Sub

    Public Sub StopMonitoring()
        TimerMonitor.Stop()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.PlugsList.Clear()
        Me.PlugsList = Nothing

        ' Only the timer is disposed here; PlugsList was cleared and dropped just above.
        Me.TimerMonitor.Dispose()
    End Sub
End Class
