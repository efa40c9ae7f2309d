Partial Public Class Page
    Inherits System.Windows.Controls.UserControl

    Private _contentLoaded As Boolean
    
    '''<summary>
    '''Storyboard1 资源的控制对象。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents Storyboard1 As Global.System.Windows.Media.Animation.Storyboard
    
    '''<summary>
    '''Storyboard2 资源的控制对象。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents Storyboard2 As Global.System.Windows.Media.Animation.Storyboard
    
    '''<summary>
    '''Storyboard3 资源的控制对象。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents Storyboard3 As Global.System.Windows.Media.Animation.Storyboard
    
    '''<summary>
    '''LayoutRoot 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''image 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents image As Global.System.Windows.Controls.Image
    
    '''<summary>
    '''image1 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents image1 As Global.System.Windows.Controls.Image
    
    '''<summary>
    '''image2 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要修改移动字段，请将该字段声明从设计器文件中移到代码隐藏文件中。
    '''</remarks>
    Friend WithEvents image2 As Global.System.Windows.Controls.Image
    
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/solneTia;component/Page.xaml", Global.System.UriKind.Relative))
        Me.Storyboard1 = CType(Me.FindName("Storyboard1"),Global.System.Windows.Media.Animation.Storyboard)
        Me.Storyboard2 = CType(Me.FindName("Storyboard2"),Global.System.Windows.Media.Animation.Storyboard)
        Me.Storyboard3 = CType(Me.FindName("Storyboard3"),Global.System.Windows.Media.Animation.Storyboard)
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.Grid)
        Me.image = CType(Me.FindName("image"),Global.System.Windows.Controls.Image)
        Me.image1 = CType(Me.FindName("image1"),Global.System.Windows.Controls.Image)
        Me.image2 = CType(Me.FindName("image2"),Global.System.Windows.Controls.Image)
    End Sub
End Class
