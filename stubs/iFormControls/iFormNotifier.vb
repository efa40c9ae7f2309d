' Stand-in for iFormControls.iFormNotifier: Show pops up a small window with the title, message and image at the
' bottom right of the screen, closes it after Delay milliseconds and raises Close. Its look beyond that is only stored.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class iFormNotifier
    Inherits Component

    Public Enum NotifierAnimationType
        FromBottom = 0
    End Enum

    Public Enum nStyle
        LoginNotifier = 0
    End Enum

    Public Event Close As EventHandler

    Public Property TitleText As String
    Public Property TitleColor As Color = Color.Black
    Public Property MessageText As String
    Public Property MessageColor As Color = Color.Black
    Public Property Image As Image
    Public Property ImageSize As New Size(32, 32)
    Public Property ClientGradientColor1 As Color = SystemColors.Control
    Public Property Delay As Integer = 5000
    Public Property Size As New Size(300, 150)

    Public Property Animate As Boolean
    Public Property AnimationType As NotifierAnimationType
    Public Property ClientGradient As Boolean
    Public Property ClientGradientColor2 As Color
    Public Property ClientGradientMode As LinearGradientMode
    Public Property SlintColor1 As Color
    Public Property SlintColor2 As Color
    Public Property SlintGlassEffect As Boolean
    Public Property LinkHoverColor As Color
    Public Property Style As nStyle

    Private PopUp As Form
    Private WithEvents CloseTimer As Timer

    Public Sub Show()
        PopUp = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .TopMost = True,
                               .StartPosition = FormStartPosition.Manual, .Size = Size, .BackColor = ClientGradientColor1}
        Dim area = Screen.PrimaryScreen.WorkingArea
        PopUp.Location = New Point(area.Right - Size.Width, area.Bottom - Size.Height)
        PopUp.Controls.Add(New PictureBox With {.Image = Image, .SizeMode = PictureBoxSizeMode.Zoom,
                                                .Location = New Point(8, 8), .Size = ImageSize})
        PopUp.Controls.Add(New Label With {.Text = TitleText, .ForeColor = TitleColor, .Font = New Font(PopUp.Font, FontStyle.Bold),
                                           .Location = New Point(16 + ImageSize.Width, 8), .AutoSize = True})
        PopUp.Controls.Add(New Label With {.Text = MessageText, .ForeColor = MessageColor, .Location = New Point(8, 16 + ImageSize.Height),
                                           .Size = New Size(Size.Width - 16, Size.Height - 24 - ImageSize.Height)})
        PopUp.Show()
        CloseTimer = New Timer With {.Interval = Delay}
        CloseTimer.Start()
    End Sub

    Private Sub CloseTimer_Tick(sender As Object, e As EventArgs) Handles CloseTimer.Tick
        CloseTimer.Stop()
        PopUp.Close()
        RaiseEvent Close(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            CloseTimer?.Dispose()
            PopUp?.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
