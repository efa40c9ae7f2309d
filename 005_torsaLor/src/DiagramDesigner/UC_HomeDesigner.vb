Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media

Namespace DiagramDesigner

    ''' <summary>
    ''' Edits a zone's drawing: a double-click on the empty drawing adds a plug there, a click on a
    ''' plug selects it, and the Delete key removes the selected plug.
    ''' </summary>
    Public Class UC_HomeDesigner
        Inherits UserControl

        ''' <summary>
        ''' onAddPlug is raised after the item is on the canvas and onDeletePlug after it is
        ''' removed, so handlers already see the changed drawing.
        ''' </summary>
        Public Event onAddPlug(ByVal item As DesignerItem)
        Public Event onDeletePlug(ByVal item As DesignerItem)
        Public Event onSelectItem(ByVal item As DesignerItem)

        ''' <summary>
        ''' A WPF panel with no background is not hit-tested on its empty area, so the White
        ''' background is what lets double-clicks there reach the Handles method.
        ''' </summary>
        Private WithEvents DrawCanvas As New Canvas With {.Background = Brushes.White}
        Private SelectedItem As DesignerItem

        Public Sub New()
            ' Without Focusable, Keyboard.Focus(Me) cannot succeed and the Delete key never
            ' arrives.
            Focusable = True
            Content = DrawCanvas
        End Sub

        Public Sub NewFile()
            DrawCanvas.Children.Clear()
            ' Clearing the selection keeps Delete from acting on an item that is no longer on the
            ' canvas.
            SelectedItem = Nothing
        End Sub

        Public Sub OpenFile(ByVal path As String)
            ' Opening replaces the drawing rather than merging into it.
            NewFile()
            For Each item In ZoneDrawing.Load(path)
                AddItem(item)
            Next
        End Sub

        Public Sub SaveFile(ByVal path As String)
            ' Only DesignerItem children are written, each with its Canvas.Left and Canvas.Top.
            ZoneDrawing.Save(path, DrawCanvas.Children.OfType(Of DesignerItem)())
        End Sub

        Private Sub AddItem(ByVal item As DesignerItem)
            AddHandler item.MouseLeftButtonDown, AddressOf Item_MouseLeftButtonDown
            DrawCanvas.Children.Add(item)
        End Sub

        Private Sub DrawCanvas_MouseLeftButtonDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs) Handles DrawCanvas.MouseLeftButtonDown
            If e.ClickCount <> 2 Then Return
            Dim pos = e.GetPosition(DrawCanvas)
            ' The new Guid becomes the plug's ID; with the 32 by 32 size from the constructor, a
            ' double-click at (100, 60) places the item at Left 84, Top 44.
            Dim item As New DesignerItem With {.ID = Guid.NewGuid()}
            ' Centred on the point clicked.
            Canvas.SetLeft(item, pos.X - item.Width / 2)
            Canvas.SetTop(item, pos.Y - item.Height / 2)
            AddItem(item)
            RaiseEvent onAddPlug(item)
        End Sub

        Private Sub Item_MouseLeftButtonDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
            ' Marking the event handled stops it before it bubbles to DrawCanvas, so a
            ' double-click on a plug does not add a new plug.
            e.Handled = True
            If SelectedItem IsNot Nothing Then SelectedItem.BorderBrush = Brushes.Black
            SelectedItem = CType(sender, DesignerItem)
            SelectedItem.BorderBrush = Brushes.Blue
            ' The Delete key reaches this control only while it has the keyboard focus.
            Keyboard.Focus(Me)
            RaiseEvent onSelectItem(SelectedItem)
        End Sub

        Private Sub UC_HomeDesigner_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
            ' Delete with nothing selected is ignored.
            If e.Key <> Key.Delete OrElse SelectedItem Is Nothing Then Return
            Dim item = SelectedItem
            SelectedItem = Nothing
            DrawCanvas.Children.Remove(item)
            RaiseEvent onDeletePlug(item)
        End Sub

    End Class

End Namespace
