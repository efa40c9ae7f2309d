Imports LBSoft.IndustrialCtrls.Meters
Imports LxControl
Imports Xunit

''' <summary>
''' The monitoring panel's energy views: meter (watts), LED (watt-hours) and cost from Calculations for
''' all time, today (DATE) and the last 30 days (MONTH), as their Timer1 shows them each second.
''' </summary>
Public Class EnergyPanelsTests

    ' Zone 1: A, 100 W (1 h 40 days ago, 2 h 3 days ago, 2.5 h today) and B, 1000 W (1 h today);
    ' zone 2: C, 10 W (1 h today).
    Public Sub New()
        EmptyTables()
        Dim d = Function(days As Integer, hours As Double) Date.Today.AddDays(days).AddHours(hours)
        AddPlug("A", 1, 100, 1, False, d(-40, 8), d(-40, 9), d(-3, 8), d(-3, 10), d(0, 8), d(0, 10.5))
        AddPlug("B", 1, 1000, 2, False, d(0, 12), d(0, 13))
        AddPlug("C", 2, 10, 3, False, d(0, 12), d(0, 13))
    End Sub

    ' Starts the view (all time), then sets each period and lets a tick show it; cost is 0.1 a kWh.
    ' Stopping sets all to 0 and stops the timer.
    Private Shared Sub CheckPeriods(view As Object, meter As LBAnalogMeter, led As LxLedControl, cost As LxLedControl,
                                    watt As Double, all As Double, today As Double, month As Double)
        view.StartMonitoring()
        Assert.Equal(watt, meter.Value)
        Assert.Equal(2 * watt, meter.MaxValue)
        Assert.Equal(all, Double.Parse(led.Text), 6)
        For Each period In {("DATE", today), ("MONTH", month), ("ALL", all)}
            view.Type = period.Item1
            TestData.Pump(1.3)
            Assert.Equal(period.Item2, Double.Parse(led.Text), 6)
            Assert.Equal(period.Item2 / 1000 * 0.1, Double.Parse(cost.Text), 9)
        Next
        view.StopMonitoring()
        TestData.Pump(1.3)
        Assert.Equal({0.0, 0.0, 0.0}, {meter.Value, Double.Parse(led.Text), Double.Parse(cost.Text)})
    End Sub

    <Fact>
    Public Sub HomeEnergyShowsEachPeriod()
        Using view As New HomeEnergy
            CheckPeriods(view, view.meter, view.led, view.cost, 1110, 1560, 1260, 1460)
        End Using
    End Sub

    <Fact>
    Public Sub ZoneEnergyShowsEachPeriod()
        Using view As New ZoneEnergy With {.ZoneID = 1}
            CheckPeriods(view, view.meter, view.led, view.cost, 1100, 1550, 1250, 1450)
        End Using
    End Sub

    <Fact>
    Public Sub PlugEnergyShowsEachPeriod()
        Using view As New PlugEnergy With {.PlugID = "A"}
            CheckPeriods(view, view.meter, view.led, view.cost, 100, 550, 250, 450)
        End Using
    End Sub

End Class
