' Stand-in for the Silverlight runtime's Storyboard (System.Windows.Media.Animation): it animates
' nothing, it only runs from Begin until Stop.
Namespace Global.System.Windows.Media.Animation

    Public Enum ClockState
        Active
        Stopped
    End Enum

    Public Class Storyboard
        Private _state As ClockState = ClockState.Stopped

        Public Sub Begin()
            _state = ClockState.Active
        End Sub

        Public Sub [Stop]()
            _state = ClockState.Stopped
        End Sub

        Public Function GetCurrentState() As ClockState
            Return _state
        End Function
    End Class

End Namespace
