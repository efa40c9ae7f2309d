''' <summary>
''' Shows a home's power draw on a meter and an LED readout, refreshes it on a timer after
''' StartMonitoring, and clears everything in StopMonitoring. Type chooses which calculation each
''' tick shows, and a cost figure is derived from that reading.
''' </summary>
Public Class HomeEnergy

    Private _IsStarted As Boolean

    Public Property IsStarted() As Boolean
        Get
            Return _IsStarted
        End Get
        Set(ByVal value As Boolean)
            _IsStarted = value
        End Set
    End Property

    Private _Type As String
    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property

    Public Sub StartMonitoring()
        ' First Call 

        meter.Value = Calculations.Watt_PerHome()
        ' The dial opens at half scale: 300 W gives a 0 to 600 range, and a first reading of 0
        ' keeps the range it has.
        If meter.Value > 0 Then meter.MaxValue = meter.Value * 2

        led.Text = Calculations.CalculateWatt_PerHome()
        _IsStarted = True
        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' "DATE" shows the per-day figure, "MONTH" the per-month one, and any other value,
        ' including an unset Type, the plain per-home figure.
        Select Case _Type

            Case "DATE"
                led.Text = Calculations.CalculateWatt_PerHome_perDay()

            Case "MONTH"
                led.Text = Calculations.CalculateWatt_PerHome_perMonth()

            Case Else

                led.Text = Calculations.CalculateWatt_PerHome()

        End Select

        Dim VAL As Double = Double.Parse(led.Text)

        Dim pricekwh As Double = 0.1
        ' The reading is divided by 1000 and priced at 0.1 per unit, so 2500 gives 2.5 and a cost
        ' of 0.25.
        Dim kwh As Double = (VAL / 1000) * pricekwh

        cost.Text = kwh

    End Sub


    Public Sub StopMonitoring()
        ' The timer stops first so that no later tick writes over the zeroed displays.
        Timer1.Stop()
        meter.Value = 0
        led.Text = 0
        cost.Text = 0
        _IsStarted = False
    End Sub
End Class
