Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Namespace DiagramDesigner

    ''' <summary>
    ''' One plug on a zone's drawing, placed with Canvas.Left/Top. ID is also the plug's ID in the
    ''' database (WF_PlugEnd stores ID.ToString).
    ''' </summary>
    Public Class DesignerItem
        Inherits Border

        Public Property ID As Guid

        Public Sub New()
            Width = 32
            Height = 32
            CornerRadius = New CornerRadius(16)
            BorderThickness = New Thickness(2)
            BorderBrush = Brushes.Black
            Background = Brushes.LightGray
        End Sub
    End Class

    ''' <summary>
    ''' A zone's drawing file: &lt;Zone&gt;&lt;Plug ID="..." Left="..." Top="..."/&gt;...&lt;/Zone&gt;
    ''' </summary>
    Friend Module ZoneDrawing

        Function Load(ByVal path As String) As List(Of DesignerItem)
            Dim items As New List(Of DesignerItem)
            ' A zone that was never saved has no file yet and shows an empty drawing.
            If Not System.IO.File.Exists(path) Then Return items
            For Each p In XElement.Load(path).<Plug>
                Dim item As New DesignerItem With {.ID = New Guid(p.@ID)}
                Canvas.SetLeft(item, CType(p.Attribute("Left"), Double))
                Canvas.SetTop(item, CType(p.Attribute("Top"), Double))
                items.Add(item)
            Next
            Return items
        End Function

        Sub Save(ByVal path As String, ByVal items As IEnumerable(Of DesignerItem))
            Dim doc = <Zone>
                          <%= From item In items
                              Select <Plug ID=<%= item.ID.ToString %>
                                         Left=<%= Canvas.GetLeft(item) %>
                                         Top=<%= Canvas.GetTop(item) %>/> %>
                      </Zone>
            doc.Save(path)
        End Sub

    End Module

End Namespace
