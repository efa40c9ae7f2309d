' Stand-in for the Silverlight runtime's XAML parser: it builds the elements a XAML file names,
' nests them, and registers each x:Name so that FindName finds it.
Namespace Global.System.Windows

    Friend Module XamlLoader
        Private ReadOnly XamlNamespace As XNamespace = "http://schemas.microsoft.com/winfx/2006/xaml"

        Public Sub Load(ByVal component As Object, ByVal root As XElement)
            Dim names As New Dictionary(Of String, Object)
            Fill(component, root, names)
            Dim element = TryCast(component, FrameworkElement)
            If element IsNot Nothing Then element.NameScope = names
        End Sub

        Private Sub Fill(ByVal target As Object, ByVal node As XElement, ByVal names As Dictionary(Of String, Object))
            ' Only x:Name is read here; Silverlight's parser also sets every other attribute as a
            ' property.
            Dim name = node.Attribute(XamlNamespace + "Name")
            If name IsNot Nothing Then names(name.Value) = target
            For Each child In node.Elements()
                If child.Name.LocalName.EndsWith(".Resources") Then
                    ' Resources are built and named; nothing else reads them.
                    For Each resource In child.Elements()
                        Fill(Create(resource), resource, names)
                    Next
                Else
                    Dim item = Create(child)
                    Fill(item, child, names)
                    AddContent(target, item)
                End If
            Next
        End Sub

        Private Function Create(ByVal node As XElement) As Object
            ' Types resolve by local name within this assembly, not through XML namespace mappings
            ' as in Silverlight.
            Dim type = GetType(XamlLoader).Assembly.GetTypes().FirstOrDefault(
                Function(t) t.IsPublic AndAlso t.Name = node.Name.LocalName)
            If type Is Nothing Then
                Throw New InvalidOperationException("Unknown XAML element " & node.Name.LocalName)
            End If
            Return Activator.CreateInstance(type)
        End Function

        Private Sub AddContent(ByVal target As Object, ByVal item As Object)
            If TypeOf target Is Controls.UserControl Then
                DirectCast(target, Controls.UserControl).Content = DirectCast(item, UIElement)
            ElseIf TypeOf target Is Controls.Grid Then
                DirectCast(target, Controls.Grid).Children.Add(DirectCast(item, UIElement))
            Else
                Throw New InvalidOperationException(target.GetType().Name & " holds no content")
            End If
        End Sub
    End Module

End Namespace
