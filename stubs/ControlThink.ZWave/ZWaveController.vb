' Stand-in for the ControlThink.ZWave library (Z-Wave USB controller): it switches no device,
' it prints each command it is given.
Public Class ZWaveController
    Implements IDisposable

    Public Sub Connect()
        Console.WriteLine("ZWave controller: connect")
    End Sub

    Public ReadOnly Property Devices(ByVal nodeId As Integer) As ZWaveDevice
        Get
            Return New ZWaveDevice(nodeId)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ZWaveDevice
    Private ReadOnly _nodeId As Integer

    Friend Sub New(ByVal nodeId As Integer)
        _nodeId = nodeId
    End Sub

    Public Sub PowerOn()
        Console.WriteLine("ZWave device {0}: power on", _nodeId)
    End Sub

    Public Sub PowerOff()
        Console.WriteLine("ZWave device {0}: power off", _nodeId)
    End Sub
End Class
