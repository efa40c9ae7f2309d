' Stand-in for iFormControls.iFormTextBox: a TextBox that takes text; its watermark and numeric settings are only stored.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Class iFormTextBox
    Inherits TextBox

    Public Enum NumType
        Text = 0
        [Integer] = 1
        [Decimal] = 2
        Watt = 3
        Code = 4
    End Enum

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property ClearOnFocus As Boolean
    Public Property isNumeric As Boolean
    Public Property NumericType As NumType
    Public Property WaterColor As Color
    Public Property WaterFont As Font
    Public Property WaterText As String
End Class
