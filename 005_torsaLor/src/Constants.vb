''' <summary>
''' Shared state: a PLUGS list that InitializeList creates once and empties on later calls, the
''' protocol setting captured at first use, and a serial port name defaulting to COM1.
''' </summary>
Public Class Constants
    Public Shared NewPlugs As List(Of talraTroModel.PLUGS)
    Public Shared Sub InitializeList()
        If NewPlugs Is Nothing Then
            NewPlugs = New List(Of talraTroModel.PLUGS)
        Else
            NewPlugs.Clear()
        End If
    End Sub
    Public Shared Protocol As String = My.Settings.X10_Protocol
    Public Shared _ComPort As String = "COM1"
    Public Shared Property ComPort() As String
        Get
            Return _ComPort
        End Get
        Set(ByVal value As String)
            _ComPort = value
        End Set
    End Property
    Public Shared WithEvents MonScenarios As ScenariosMonitor
End Class
