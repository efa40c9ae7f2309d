' Turns each plug's logged ON/OFF history into energy use, then sums it by plug, by zone and for
' the whole home. Each plug total reads the plug's rated WATT and its log rows through
' StateChanges. StateChanges reduces the log to alternating ON/OFF rows that begin with an ON.
' Each ON/OFF pair adds WATT times the pair's length in hours, and an ON with no matching OFF runs
' until now. The day and month variants differ only in the start date passed to StateChanges and
' an extra date filter. Zone totals add up their plugs' totals, and home totals add up every
' zone's.
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Windows.Threading


''' <summary>
''' All members are Shared and keep no state between calls; each one reads the database afresh
''' through a new talraTroEntities context.
''' </summary>
Public Class Calculations

    '''''''''''''
    'Calculate Watt Per Plug
    'Watt * time = kwH = price
    '''''''''''''

    Public Shared Function CalculateWatt_PerPlug(ByVal Plug_ID As String) As Double '' (Watt*time, based on log status)
        ' Accumulates WATT times hours on, summed over every ON period in the plug's whole log.
        Dim Watt_time As Double = 0.0 'for both ON and OFF status
        Using ctx As New talraTroModel.talraTroEntities

            Dim query = From c In ctx.PLUGS Where c.ID = Plug_ID Select c
            ' First throws if no plug has this ID, so an unknown ID raises an error instead of
            ' returning zero.
            Dim p As talraTroModel.PLUGS = query.First
            ' No row is earlier than DateTime.MinValue, so no synthetic ON is added and the whole
            ' log is used.
            Dim changes = StateChanges(ctx, Plug_ID, DateTime.MinValue)
            Dim query_ON = changes.Where(Function(c) ((c.PLUG_ID = Plug_ID) And c.ACTION = True))
            Dim query_OFF = changes.Where(Function(c) ((c.PLUG_ID = Plug_ID) And c.ACTION = False))

            Dim diff As Long
            Dim diff_hour As Double
            ' The changes list starts with an ON and alternates, so there are as many OFFs as ONs
            ' or one fewer; only the last ON can reach the Else branch.
            For i As Integer = 0 To query_ON.Count - 1
                If query_OFF.Count > i Then
                    Dim time_ON As DateTime = query_ON(i).DATE
                    Dim time_OFF As DateTime = query_OFF(i).DATE
                    ' ON and OFF rows strictly alternate in StateChanges, so the i-th OFF ends the
                    ' i-th ON.
                    diff = DateDiff(DateInterval.Second, time_ON, time_OFF)
                    ' Example: WATT 60, ON at 10:00 and OFF at 11:30 gives 5400 seconds, which is
                    ' 1.5 hours, so 90 is added.
                    diff_hour = diff / 3600.0
                    Watt_time = Watt_time + p.WATT * diff_hour

                Else
                    Dim time_ON As DateTime = query_ON(i).DATE
                    ' The plug is still on, so its open period is counted up to the current
                    ' moment, and the result grows from one call to the next.
                    Dim time_OFF As DateTime = DateTime.Now
                    diff = DateDiff(DateInterval.Second, time_ON, time_OFF)
                    diff_hour = diff / 3600.0
                    Watt_time = Watt_time + p.WATT * diff_hour
                End If

            Next

        End Using

        ' A plug with no ON row returns 0.
        Return Watt_time
    End Function

    ''' <summary>
    ''' The plug's log rows from StartDate on, oldest first, that change its state: an ON while it
    ''' is off, an OFF while it is on. A plug that is on at StartDate begins with an ON at StartDate.
    ''' </summary>
    Private Shared Function StateChanges(ByVal ctx As talraTroModel.talraTroEntities, ByVal Plug_ID As String, ByVal StartDate As DateTime) As List(Of talraTroModel.ENERGY)
        ' Loads the plug's entire log into memory, ordered by DATE, because the index-aware filter
        ' below needs a list to look at the previous row.
        Dim log = (From c In ctx.ENERGY Where c.PLUG_ID = Plug_ID Order By c.DATE Select c).ToList
        ' A row is kept when its ACTION differs from the row before it. For the first row the
        ' comparison is against False, so a leading OFF is dropped. Example: OFF, ON, ON, OFF,
        ' OFF, ON becomes ON, OFF, ON.
        Dim changes = log.Where(Function(c, i) c.ACTION <> (i > 0 AndAlso log(i - 1).ACTION)).ToList
        ' The last change before the window tells whether the plug was on when the window opened.
        Dim before = changes.LastOrDefault(Function(c) c.DATE < StartDate)
        changes = changes.Where(Function(c) c.DATE >= StartDate).ToList
        ' The synthetic ON keeps the list starting with an ON, so time the plug was already on
        ' counts from StartDate instead of being lost.
        If before IsNot Nothing AndAlso before.ACTION Then changes.Insert(0, talraTroModel.ENERGY.CreateENERGY(Plug_ID, StartDate, True))
        Return changes
    End Function

    '''''''''''''
    'Watt Per Plug
    'Watt
    '''''''''''''

    Public Shared Function Watt_PerPlug(ByVal Plug_ID As String) As Double
        Using ctx As New talraTroModel.talraTroEntities

            Dim query = From c In ctx.PLUGS Where c.ID = Plug_ID Select c
            Dim p As talraTroModel.PLUGS = query.First
            ' Returns the rated power rather than consumption; no log rows are read.
            Return p.WATT

        End Using
    End Function

    '''''''''''''
    'Calculate Watt Per Plug Per Day
    'Watt * time = kwhPerDay = price
    '''''''''''''
    Public Shared Function CalculateWatt_PerPlug_perDay(ByVal Plug_ID As String) As Double '' Watt consumed per 24 hours
        Dim Watt_time As Double = 0.0 'for both ON and OFF status    
        Using ctx As New talraTroModel.talraTroEntities

            ' Uses the same pairing as CalculateWatt_PerPlug, limited to today.
            Dim query = From c In ctx.PLUGS Where c.ID = Plug_ID Select c
            Dim p As talraTroModel.PLUGS = query.First
            ' Starting at today's midnight gives a plug left on overnight an ON at 00:00. Example:
            ' a plug on since yesterday and switched off at 08:00, with WATT 100, gives 8 hours
            ' and 800.
            Dim changes = StateChanges(ctx, Plug_ID, DateTime.Today)
            ' Compares short date strings, so only rows dated today count. Rows already start at
            ' midnight, so this drops only rows with a later date.
            Dim query_ON = changes.Where(Function(c) ((c.PLUG_ID = Plug_ID) And c.ACTION = True And c.DATE.ToShortDateString = DateTime.Now.ToShortDateString))
            Dim query_OFF = changes.Where(Function(c) ((c.PLUG_ID = Plug_ID) And c.ACTION = False And c.DATE.ToShortDateString = DateTime.Now.ToShortDateString))

            Dim diff As Long
            Dim diff_hour As Double
            For i As Integer = 0 To query_ON.Count - 1

                If query_OFF.Count > i Then
                    Dim time_ON As DateTime = query_ON(i).DATE
                    Dim time_OFF As DateTime = query_OFF(i).DATE
                    diff = DateDiff(DateInterval.Second, time_ON, time_OFF)
                    diff_hour = diff / 3600.0

                    Watt_time = Watt_time + p.WATT * diff_hour
                Else
                    Dim time_ON As DateTime = query_ON(i).DATE
                    ' An ON from today with no OFF yet is counted up to now.
                    Dim time_OFF As DateTime = DateTime.Now
                    diff = DateDiff(DateInterval.Second, time_ON, time_OFF)
                    diff_hour = diff / 3600.0

                    Watt_time = Watt_time + p.WATT * diff_hour
                End If

            Next

        End Using

        Return Watt_time
    End Function


    '''''''''''''
    'Calculate Watt Per Plug Per Month
    'Watt * time = kwhPerMonth = price
    '''''''''''''
    Public Shared Function CalculateWatt_PerPlug_perMonth(ByVal Plug_ID As String) As Double '' Watt consumed for 30 days
        Dim result As Double = 0.0
        Using ctx As New talraTroModel.talraTroEntities

            Dim query = From c In ctx.PLUGS Where c.ID = Plug_ID Select c
            Dim p As talraTroModel.PLUGS = query.First
            ' The window opens at midnight 30 days before today, so it covers those 30 days plus
            ' today up to now.
            Dim changes = StateChanges(ctx, Plug_ID, DateAndTime.Now.Date.AddDays(-30))
            ' DateDiff by Day counts calendar-day boundaries, so every row from the window start
            ' on gives at most 30 and passes this filter.
            Dim query_ON = changes.Where(Function(c) ((c.PLUG_ID = Plug_ID) And c.ACTION = True And DateDiff(DateInterval.Day, c.DATE, DateAndTime.Now.Date) <= 30))
            Dim query_OFF = changes.Where(Function(c) ((c.PLUG_ID = Plug_ID) And c.ACTION = False And DateDiff(DateInterval.Day, c.DATE, DateAndTime.Now.Date) <= 30))

            Dim diff As Long
            Dim diff_hour As Double
            For i As Integer = 0 To query_ON.Count - 1

                If query_OFF.Count > i Then
                    Dim time_ON As DateTime = query_ON(i).DATE
                    Dim time_OFF As DateTime = query_OFF(i).DATE
                    diff = DateDiff(DateInterval.Second, time_ON, time_OFF)
                    diff_hour = diff / 3600.0

                    result = result + p.WATT * diff_hour
                Else
                    Dim time_ON As DateTime = query_ON(i).DATE
                    ' A plug still on is counted up to the current moment.
                    Dim time_OFF As DateTime = DateTime.Now
                    diff = DateDiff(DateInterval.Second, time_ON, time_OFF)
                    diff_hour = diff / 3600.0

                    result = result + p.WATT * diff_hour
                End If

            Next
        End Using

        Return result
    End Function

    '''''''''''''
    'Watt Per Zone
    'Watt
    '''''''''''''

    Public Shared Function Watt_PerZone(ByVal Zone_ID As Integer) As Double
        Dim result As Double = 0.0
        Dim query_zone As IQueryable(Of talraTroModel.PLUGS)
        Using ctx As New talraTroModel.talraTroEntities
            ' Plugs are matched through their ZONES navigation property, so each plug counts only
            ' toward the zone it points to.
            query_zone = From c In ctx.PLUGS Where c.ZONES.ID = Zone_ID Select c

            For Each p As talraTroModel.PLUGS In query_zone
                ' Each Watt_PerPlug call opens its own context and looks the plug up again while
                ' this query is still being enumerated.
                result = result + Watt_PerPlug(p.ID)
            Next

        End Using

        ' A zone with no plugs, or an unknown Zone_ID, returns 0.
        Return result
    End Function

    '''''''''''''
    'Calculate Watt Per Zone
    'Watt * time = kwhPerZone = price
    '''''''''''''

    Public Shared Function CalculateWatt_PerZone(ByVal Zone_ID As Integer) As Double
        Dim result As Double = 0.0
        Dim query_zone As IQueryable(Of talraTroModel.PLUGS)
        Using ctx As New talraTroModel.talraTroEntities
            query_zone = From c In ctx.PLUGS Where c.ZONES.ID = Zone_ID Select c

            For Each p As talraTroModel.PLUGS In query_zone
                ' Adds each plug's watt-hours over its whole log.
                result = result + CalculateWatt_PerPlug(p.ID)
            Next

        End Using

        Return result
    End Function

    '''''''''''''
    'Calculate Watt Per zone Per Day
    'Watt * time = kwhPerDay = price
    '''''''''''''
    Public Shared Function CalculateWatt_PerZone_perDay(ByVal Zone_ID As Integer) As Double '' Watt consumed per 24 hours by all plugs of the zone
        Dim result As Double = 0.0
        Dim query_zone As IQueryable(Of talraTroModel.PLUGS)
        Using ctx As New talraTroModel.talraTroEntities
            query_zone = From c In ctx.PLUGS Where c.ZONES.ID = Zone_ID Select c

            For Each p As talraTroModel.PLUGS In query_zone
                ' Adds each plug's consumption for today so far.
                result = result + CalculateWatt_PerPlug_perDay(p.ID)
            Next

        End Using
        Return result
    End Function


    '''''''''''''
    'Calculate Watt Per Zone Per Month
    'Watt * time = kwhPerMonth = price
    '''''''''''''
    Public Shared Function CalculateWatt_PerZone_perMonth(ByVal Zone_ID As Integer) As Double '' Watt consumed for 30 days
        Dim result As Double = 0.0
        Dim query_zone As IQueryable(Of talraTroModel.PLUGS)
        Using ctx As New talraTroModel.talraTroEntities
            query_zone = From c In ctx.PLUGS Where c.ZONES.ID = Zone_ID Select c

            For Each p As talraTroModel.PLUGS In query_zone
                ' Adds each plug's consumption over the 30-day window plus today.
                result = result + CalculateWatt_PerPlug_perMonth(p.ID)
            Next

        End Using
        Return result
    End Function

    '''''''''''''
    'Watt Per Home
    'Watt
    '''''''''''''
    Public Shared Function Watt_PerHome() As Double
        Dim result As Double = 0.0
        Using ctx As New talraTroModel.talraTroEntities
            ' Visits every zone. Plugs are reached only through a zone's ID, so the home total
            ' holds only plugs that belong to some zone.
            Dim query_home = From c In ctx.ZONES Select c

            For Each z As talraTroModel.ZONES In query_home
                result = result + Watt_PerZone(z.ID)
            Next
        End Using

        Return result
    End Function

    '''''''''''''
    'Calculate Watt Per Home
    'Watt * time = kwhPerHome = price
    '''''''''''''
    Public Shared Function CalculateWatt_PerHome() As Double
        Dim result As Double = 0.0
        Using ctx As New talraTroModel.talraTroEntities
            Dim query_home = From c In ctx.ZONES Select c

            For Each z As talraTroModel.ZONES In query_home
                ' Sums each zone's whole-log watt-hours.
                result = result + CalculateWatt_PerZone(z.ID)
            Next
        End Using

        Return result
    End Function


    '''''''''''''
    'Calculate Watt Per Home Per Day
    'Watt * time = kwhPerDayPerHome = price
    '''''''''''''

    Public Shared Function CalculateWatt_PerHome_perDay() As Double '' Watt consumed per 24 hours
        Dim result As Double = 0.0
        Using ctx As New talraTroModel.talraTroEntities
            Dim query_home = From c In ctx.ZONES Select c

            For Each z As talraTroModel.ZONES In query_home
                ' Sums each zone's consumption for today so far.
                result = result + CalculateWatt_PerZone_perDay(z.ID)
            Next
        End Using
        Return result
    End Function

    '''''''''''''
    'Calculate Watt Per Home Per Month
    'Watt * time = kwhPerMonthPerHome = price
    '''''''''''''
    Public Shared Function CalculateWatt_PerHome_perMonth() As Double '' Watt consumed for 30 day
        Dim result As Double = 0.0
        Using ctx As New talraTroModel.talraTroEntities
            Dim query_home = From c In ctx.ZONES Select c

            For Each z As talraTroModel.ZONES In query_home
                ' Sums each zone's 30-day consumption; no zones gives 0.
                result = result + CalculateWatt_PerZone_perMonth(z.ID)
            Next
        End Using

        Return result
    End Function

  
End Class
