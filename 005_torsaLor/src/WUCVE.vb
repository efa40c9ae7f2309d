' Hosts a map web page in an embedded browser and links it to .NET code. LoadMap locks down the
' browser, exposes this control to page script, and loads VirtualEarth.htm; when loading
' completes, the page's GetMap runs. Script calling SetPoint re-raises the coordinates as
' EventPoint, and UpdatePosition pushes coordinates into the page's UpdateGPS.
Partial Public Class WUCVE
    Inherits System.Windows.Forms.UserControl
    Public Event EventPoint(ByVal lat As Decimal, ByVal lon As Decimal)


    Public Sub LoadMap()
        Try
            WebMap.AllowWebBrowserDrop = False
            WebMap.IsWebBrowserContextMenuEnabled = False
            WebMap.WebBrowserShortcutsEnabled = False
            WebMap.ObjectForScripting = Me
            WebMap.ScriptErrorsSuppressed = True
            ' The page path comes from the assembly's own folder, so VirtualEarth.htm must sit
            ' beside the assembly, not the working directory.
            WebMap.Navigate(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location), "VirtualEarth.htm"))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub SetPoint(ByVal lat As Decimal, ByVal lon As Decimal)
        RaiseEvent EventPoint(lat, lon)
    End Sub

    Public Sub UpdatePosition(ByVal LAT As String, ByVal LON As String)
        ' Parsing uses the current culture and throws on non-numeric text.
        WebMap.Document.InvokeScript("UpdateGPS", New Object() {Double.Parse(LAT), Double.Parse(LON), 12, 0, -37, 5})
    End Sub

    Private Sub WebMap_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebMap.DocumentCompleted
        Me.WebMap.Document.InvokeScript("GetMap")
    End Sub
End Class
