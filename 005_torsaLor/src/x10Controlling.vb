' Switches a plug on or off, or dims it, choosing the transport on every call from the
' X10_Protocol setting: "x10" sends through the CM11A instance on the port held in Constants, and
' "ZWave" connects a new controller and addresses the device by its code. Other setting values
' send nothing.
Imports Vallelunga.HomeAutomation.X10
Imports ControlThink.ZWave

Public Class x10Controlling
    Public Shared Sub PlugON(ByVal ZoneID As Integer, ByVal PlugCode As Integer)
        Select Case My.Settings.X10_Protocol
            Case "x10"
                Using cm11a As CM11A = CM11A.Instance(Constants._ComPort)
                    ' The zone is shifted down by one before sending, so zone 1 goes out as 0,
                    ' while the plug code passes through unchanged.
                    cm11a.SendCommand(ZoneID - 1, PlugCode, X10Command.TurnOn)
                End Using
            Case "ZWave"
                Using ComDevice As New ZWaveController()
                    ComDevice.Connect()
                    ComDevice.Devices(PlugCode).PowerOn()
                End Using
        End Select
    End Sub
    Public Shared Sub PlugOFF(ByVal ZoneID As Integer, ByVal PlugCode As Integer)
        Select Case My.Settings.X10_Protocol
            Case "x10"
                Using cm11a As CM11A = CM11A.Instance(Constants._ComPort)
                    cm11a.SendCommand(ZoneID - 1, PlugCode, X10Command.TurnOff)
                End Using
            Case "ZWave"
                Using ComDevice As New ZWaveController()
                    ComDevice.Connect()
                    ComDevice.Devices(PlugCode).PowerOff()
                End Using
        End Select
    End Sub
    Public Shared Sub Dimmer(ByVal ZoneID As Integer, ByVal PlugCode As Integer, ByVal value As Integer)
        Select Case My.Settings.X10_Protocol
            Case "x10"
                Using cm11a As CM11A = CM11A.Instance(Constants._ComPort)
                    cm11a.SendCommand(ZoneID - 1, PlugCode, X10Command.Dim, value)
                End Using
            Case "ZWave"

        End Select
    End Sub
End Class
