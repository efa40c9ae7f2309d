''' <summary>
''' Console start of the torsaLor SOAP service, for where the WPF program cannot run.
''' </summary>
Module Program
    Sub Main()
        ' Server opens the service and waits for Enter; leaving the Using block closes it.
        Using New torsaLor.torsaLor_Server.Server()
        End Using
    End Sub
End Module
