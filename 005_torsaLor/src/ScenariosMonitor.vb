' Starts one ScenarioCl monitor for each enabled scenario in the talraTro database and passes
' their plug on and off events out through this class's own shared PlugON and PlugOFF events.
' StopScenarios stops the monitors, detaches the handlers and discards the list. Dispose calls
' StopScenarios only while the list still exists.
Imports torsaLor.talraTroModel

Public Class ScenariosMonitor
    Implements IDisposable

    ' Scenarios 
    Dim ScenariosMonList As List(Of ScenarioCl)

    ' For Monitoring Stuff 
    Public Shared Event PlugON(ByVal ZoneID As Integer, ByVal PlugID As String)
    Public Shared Event PlugOFF(ByVal ZoneID As Integer, ByVal PlugID As String)

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' StopScenarios leaves the list Nothing, so this check keeps Dispose from stopping a
        ' second time after an explicit stop.
        If ScenariosMonList IsNot Nothing Then
            StopScenarios()
        End If
        ScenariosMonList = Nothing
    End Sub

    Public Sub New()
        ' Scenarios 
        ScenariosMonList = New List(Of ScenarioCl)
    End Sub

    Public Sub StartScenarios()

        ' ScenarioCl's events are shared: one handler hears every scenario.
        AddHandler ScenarioCl.PlugON, AddressOf Scenario_PlugON
        AddHandler ScenarioCl.PlugOFF, AddressOf Scenario_PlugOFF

        Using talraTroDB As New talraTroEntities
            ' Only rows with ENABLED set to True get a monitor.
            Dim SCSet = From c In talraTroDB.SCENARIOSSet Where c.ENABLED = True Select c

            For Each CScenario In SCSet

                Dim ScenarioMon As New ScenarioCl(CScenario.ID)

                ' Each monitor goes into the list before it starts, so StopScenarios can reach it.
                ScenariosMonList.Add(ScenarioMon)

                ScenarioMon.StartMonitoring()

            Next

        End Using


    End Sub

    ''' <summary>
    ''' Both relays pass the zone and plug arguments unchanged to listeners of this class's shared
    ''' events.
    ''' </summary>
    Public Sub Scenario_PlugON(ByVal ZoneID As Integer, ByVal PlugID As String)

        RaiseEvent PlugON(ZoneID, PlugID)

    End Sub

    Public Sub Scenario_PlugOFF(ByVal ZoneID As Integer, ByVal PlugID As String)

        RaiseEvent PlugOFF(ZoneID, PlugID)

    End Sub


    Public Sub StopScenarios()

        For Each ScenarioMon In ScenariosMonList

            ScenarioMon.StopMonitoring()

        Next
        ' Handlers come off only after every monitor has stopped, so events raised while stopping
        ' are still passed on.
        RemoveHandler ScenarioCl.PlugON, AddressOf Scenario_PlugON
        RemoveHandler ScenarioCl.PlugOFF, AddressOf Scenario_PlugOFF


        ScenariosMonList.Clear()
        ScenariosMonList = Nothing


    End Sub
End Class
