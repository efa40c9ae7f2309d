Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media

Namespace DiagramDesigner

    ''' <summary>
    ''' Shows a zone's drawing with each plug on (yellow) or off (grey); a click on a plug raises
    ''' onSelectItem.
    ''' </summary>
    Public Class UC_Home
        Inherits UserControl

        ''' <summary>
        ''' Raised for each plug of the drawing; the handler answers with SetActivePlugID.
        ''' </summary>
        Public Event getPlugStatus(ByVal plugID As String)
        Public Event onSelectItem(ByVal item As DesignerItem)

        Private ReadOnly DrawCanvas As New Canvas With {.Background = Brushes.White}
        Private ActiveItem As DesignerItem

        Public Sub New()
            Content = DrawCanvas
        End Sub

        Public Sub MonitorFile(ByVal path As String)
            DrawCanvas.Children.Clear()
            For Each item In ZoneDrawing.Load(path)
                AddHandler item.MouseLeftButtonDown, AddressOf Item_MouseLeftButtonDown
                DrawCanvas.Children.Add(item)
                ActiveItem = item
                RaiseEvent getPlugStatus(item.ID.ToString)
            Next
            ActiveItem = Nothing
        End Sub

        ''' <summary>
        ''' Shows the plug asked about in getPlugStatus as on or off.
        ''' </summary>
        Public Sub SetActivePlugID(ByVal status As Boolean)
            ActiveItem.Background = If(status, Brushes.Yellow, Brushes.DimGray)
        End Sub

        Private Sub Item_MouseLeftButtonDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
            e.Handled = True
            RaiseEvent onSelectItem(CType(sender, DesignerItem))
        End Sub

    End Class

End Namespace
