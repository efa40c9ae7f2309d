Imports iFormControls
Public Class Notification
    Dim NotificationControl As New iFormNotifier

    ''' <summary>
    ''' Shows the pop-up straight from the constructor. The control is disposed when it raises
    ''' Close, so each instance is used only once.
    ''' </summary>
    Sub New(ByVal TitleText As String, ByVal Message As String, ByVal ImagePath As String)
        With NotificationControl

            'Configure the animation.
            .Animate = True
            .AnimationType = iFormNotifier.NotifierAnimationType.FromBottom

            'Set the title.
            .TitleText = TitleText
            .TitleColor = Color.Black

            .MessageText = Message
            .MessageColor = Color.Black

            ' Image.FromFile throws if ImagePath does not name a readable image, and then no
            ' notification is shown.
            .Image = System.Drawing.Image.FromFile(ImagePath)
            .ImageSize = New Size(25, 32)

            'Create a client gradient that contains two colors, and make it vertical.
            .ClientGradient = True
            .ClientGradientColor1 = Color.Green
            .ClientGradientColor2 = Color.DarkGreen
            .ClientGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical

            .SlintColor1 = Color.Linen
            .SlintColor2 = Color.DarkOrange
            .SlintGlassEffect = True

            'If you add a link in the LinkText, so LinkHoverColor will be used.
            .LinkHoverColor = Color.Orange

            'Login by using LoginNotifier style.
            .Style = iFormNotifier.nStyle.LoginNotifier

            'It will close in 5 seconds.
            .Delay = 5000

            .Size = New Size(300, 150)

            .Show()
        End With
        AddHandler NotificationControl.Close, AddressOf CloseNotifier
    End Sub
    Private Sub CloseNotifier()
        NotificationControl.Dispose()
    End Sub
End Class
