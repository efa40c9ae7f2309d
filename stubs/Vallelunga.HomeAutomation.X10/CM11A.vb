' Stand-in for the Vallelunga.HomeAutomation.X10 library (CM11A X10 interface on a serial port):
' it sends nothing to a device, it prints each command it is given.
Public Enum X10Command
    TurnOn
    TurnOff
    [Dim]
End Enum

Public Class CM11A
    Implements IDisposable

    Private ReadOnly _port As String

    Private Sub New(ByVal port As String)
        _port = port
    End Sub

    Public Shared Function Instance(ByVal port As String) As CM11A
        Return New CM11A(port)
    End Function

    Public Sub SendCommand(ByVal house As Integer, ByVal unit As Integer, ByVal command As X10Command)
        Console.WriteLine("X10 CM11A {0}: house {1} unit {2} {3}", _port, house, unit, command)
    End Sub

    Public Sub SendCommand(ByVal house As Integer, ByVal unit As Integer, ByVal command As X10Command, ByVal value As Integer)
        Console.WriteLine("X10 CM11A {0}: house {1} unit {2} {3} {4}", _port, house, unit, command, value)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
