Public Class Constants

    ''' <summary>
    ''' The server address that replaces localhost in the service endpoint, as set in Settings.
    ''' </summary>
    Public Shared Function GetServiceIP() As String
        Return My.Settings.ServiceIP
    End Function
End Class
