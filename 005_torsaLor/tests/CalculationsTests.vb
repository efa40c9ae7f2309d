Imports torsaLor.talraTroModel
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Energy per plug, zone and home through Calculations, from ENERGY on/off rows each test writes
''' to the MariaDB that setup_db.sh starts.
''' </summary>
Public Class CalculationsTests

    Public Sub New()
        EmptyTables()
    End Sub

    ' Today (days 0) or another day, at the given hour.
    Private Shared Function At(days As Integer, hours As Double) As Date
        Return Date.Today.AddDays(days).AddHours(hours)
    End Function

    ' Zone 1: A, 100 W on for 2.5 h and B, 50 W on for 2 h today; zone 2: C, 20 W on for 1 h today.
    Private Shared Sub TwoZones()
        AddPlug("A", 1, 100, 1, False, At(0, 8), At(0, 10.5))
        AddPlug("B", 1, 50, 1, False, At(0, 9), At(0, 11))
        AddPlug("C", 2, 20, 1, False, At(0, 8), At(0, 9))
    End Sub

    <Fact>
    Public Sub EnergyPerPlug()
        AddPlug("A", 1, 100, 1, False, At(0, 8), At(0, 10.5))

        Assert.Equal(100.0, Calculations.Watt_PerPlug("A"))
        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug("A"), 6)
        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug_perDay("A"), 6)
        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug_perMonth("A"), 6)
    End Sub

    <Fact>
    Public Sub EnergyPerZone()
        TwoZones()

        Assert.Equal(150.0, Calculations.Watt_PerZone(1))
        Assert.Equal(350.0, Calculations.CalculateWatt_PerZone(1), 6)
        Assert.Equal(350.0, Calculations.CalculateWatt_PerZone_perDay(1), 6)
        Assert.Equal(350.0, Calculations.CalculateWatt_PerZone_perMonth(1), 6)
    End Sub

    <Fact>
    Public Sub EnergyPerHome()
        TwoZones()

        Assert.Equal(170.0, Calculations.Watt_PerHome())
        Assert.Equal(370.0, Calculations.CalculateWatt_PerHome(), 6)
        Assert.Equal(370.0, Calculations.CalculateWatt_PerHome_perDay(), 6)
        Assert.Equal(370.0, Calculations.CalculateWatt_PerHome_perMonth(), 6)
    End Sub

    <Fact>
    Public Sub PlugStillOnCountsUntilNow()
        ' on since an hour ago, or since midnight in the first hour of the day
        Dim since = If(Date.Now.Hour >= 1, Date.Now.AddHours(-1), Date.Today)
        AddPlug("A", 1, 100, 1, False, since)

        Dim untilNow = Function() 100 * (Date.Now - since).TotalHours
        Assert.Equal(untilNow(), Calculations.CalculateWatt_PerPlug("A"), 1.0)
        Assert.Equal(untilNow(), Calculations.CalculateWatt_PerPlug_perDay("A"), 1.0)
        Assert.Equal(untilNow(), Calculations.CalculateWatt_PerPlug_perMonth("A"), 1.0)
    End Sub

    <Fact>
    Public Sub RowsOfOtherPlugsAndOtherDaysAreLeftOut()
        ' A: 1 h 40 days ago, 2 h 3 days ago, 2.5 h today; B's rows fall at the same times
        Dim times = {At(-40, 8), At(-40, 9), At(-3, 8), At(-3, 10), At(0, 8), At(0, 10.5)}
        AddPlug("A", 1, 100, 1, False, times)
        AddPlug("B", 1, 1000, 1, False, times)

        Assert.Equal(550.0, Calculations.CalculateWatt_PerPlug("A"), 6)
        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug_perDay("A"), 6)
        Assert.Equal(450.0, Calculations.CalculateWatt_PerPlug_perMonth("A"), 6)
    End Sub

    <Fact>
    Public Sub RowsThatRepeatTheStateChangeNothing()
        ' A, 100 W: OFF at 7:00, ON at 8:00 and again at 9:00, OFF at 10:30 today, so on for 2.5 h
        AddPlug("A", 1, 100, 1, False)
        Using db As New talraTroEntities
            For Each row In {(7.0, False), (8.0, True), (9.0, True), (10.5, False)}
                db.AddToENERGY(ENERGY.CreateENERGY("A", At(0, row.Item1), row.Item2))
            Next
            db.SaveChanges()
        End Using

        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug("A"), 6)
        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug_perDay("A"), 6)
        Assert.Equal(250.0, Calculations.CalculateWatt_PerPlug_perMonth("A"), 6)
    End Sub

    <Fact>
    Public Sub OnOverMidnightCountsTodaysPartForTheDay()
        ' A: on from 20:00 yesterday to 7:00 today; B: on since 20:00 yesterday
        AddPlug("A", 1, 100, 1, False, At(-1, 20), At(0, 7))
        AddPlug("B", 1, 100, 1, True, At(-1, 20))

        Assert.Equal(1100.0, Calculations.CalculateWatt_PerPlug_perMonth("A"), 6)
        Assert.Equal(700.0, Calculations.CalculateWatt_PerPlug_perDay("A"), 6)
        Assert.Equal(100 * (Date.Now - Date.Today).TotalHours, Calculations.CalculateWatt_PerPlug_perDay("B"), 1.0)
    End Sub

    <Fact>
    Public Sub ZoneWithNoPlugsGivesZero_PlugInNoZoneIsLeftOutOfHome()
        Using db As New talraTroEntities
            db.AddToZONES(ZONES.CreateZONES(3, 1))
            db.SaveChanges()
        End Using
        AddPlug("D", 0, 1000, 1, False, At(0, 8), At(0, 9))

        Assert.Equal(0.0, Calculations.Watt_PerZone(3))
        Assert.Equal(0.0, Calculations.CalculateWatt_PerZone(3))
        Assert.Equal(0.0, Calculations.CalculateWatt_PerZone_perDay(3))
        Assert.Equal(0.0, Calculations.CalculateWatt_PerZone_perMonth(3))
        Assert.Equal(0.0, Calculations.Watt_PerHome())
        Assert.Equal(0.0, Calculations.CalculateWatt_PerHome())
    End Sub

End Class
