' Shows one zone's energy use and its cost. StartMonitoring seeds the meter and LED from
' Calculations, then starts the timer. Each tick refreshes only the LED, using Type to pick a
' per-day, per-month or current figure, and derives a cost from it. ZoneID and Type must be set
' before StartMonitoring. StopMonitoring stops the timer and zeroes all three displays.
Imports LBSoft.IndustrialCtrls.Leds

Public Class ZoneEnergy
    Dim _ZoneID As String
    Dim _Type As String

    Public Property ZoneID() As String
        Get
            Return _ZoneID
        End Get
        Set(ByVal value As String)
            _ZoneID = value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property

    Public Sub StartMonitoring()
        meter.Value = Calculations.Watt_PerZone(_ZoneID)
        ' The dial's full scale is twice the first reading, so 300 W gives 0 to 600. A first
        ' reading of 0 keeps the scale it has.
        If meter.Value > 0 Then meter.MaxValue = meter.Value * 2
        led.Text = Calculations.CalculateWatt_PerZone(_ZoneID)
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Any value other than "DATE" or "MONTH", including Nothing, falls to the current-usage
        ' figure.
        Select Case _Type
            Case "DATE"
                led.Text = Calculations.CalculateWatt_PerZone_perDay(_ZoneID)
            Case "MONTH"
                led.Text = Calculations.CalculateWatt_PerZone_perMonth(_ZoneID)
            Case Else
                led.Text = Calculations.CalculateWatt_PerZone(_ZoneID)
        End Select

        ' The LED text must parse as a number, or the tick throws.
        Dim watts As Double = Double.Parse(led.Text)
        Dim kwatts As Double
        Dim costkwatts As Double = 0.1
        Dim costwatts As Double

        ' For example, 2500 W gives 2.5 kW, costing 0.25 at the fixed rate of 0.1 per kW.
        kwatts = watts / 1000
        costwatts = kwatts * costkwatts
        cost.Text = costwatts

    End Sub

    Public Sub StopMonitoring()
        Timer1.Stop()
        meter.Value = 0
        led.Text = "0"
        cost.Text = "0"
    End Sub
End Class
