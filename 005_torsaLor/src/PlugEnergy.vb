''' <summary>
''' Shows one plug's power reading on a meter and a text display and refreshes it on a timer until
''' stopped. StartMonitoring seeds both and starts the timer. Each tick picks a total by Type,
''' nudges the needle while PlugStatus is on, and derives cost from the display text. StopMonitoring
''' stops the timer and zeroes all three outputs.
''' </summary>
Public Class PlugEnergy

    Public Property PlugID As String
    Public Property Type As String
    Public Property PlugStatus As Boolean

    Private Ticks As Integer

    Public Sub StartMonitoring()
        meter.Value = Watt_PerPlug(_PlugID)
        ' Dial range becomes zero to twice the starting reading, so the needle starts mid-scale;
        ' 150 gives 300. A starting reading of 0 keeps the range it has.
        If meter.Value > 0 Then meter.MaxValue = (meter.Value * 2)

        led.Text = CalculateWatt_PerPlug(_PlugID)
        Ticks = 0

        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Select Case _Type
            Case "DATE"
                led.Text = CalculateWatt_PerPlug_perDay(_PlugID)

            Case "MONTH"
                led.Text = CalculateWatt_PerPlug_perMonth(_PlugID)

            Case Else
                led.Text = CalculateWatt_PerPlug(_PlugID)
        End Select

        If (PlugStatus = True) Then
            ' Even ticks add 1 and odd ticks subtract 1, so the needle jitters around its reading.
            ' Ticks only advance while the plug is on.
            If ((Ticks Mod 2) = 0) Then
                meter.Value += 1
            Else
                meter.Value -= 1
            End If

            Ticks += 1
        End If

        ' The display text must parse as a number, or this throws.
        Dim temp As Double = Double.Parse(led.Text)

        Dim rate As Double = 0.1

        ' Treats the reading as watts to get kilowatts, then applies the rate. A reading of 2500
        ' gives 2.5 times 0.1, which is 0.25.
        Dim n As Double = (temp / 1000) * rate

        cost.Text = n
    End Sub

    Public Sub StopMonitoring()
        Timer1.Stop()

        meter.Value = 0
        led.Text = "0"
        cost.Text = "0"
    End Sub
End Class
