Imports talraTro_Mobile.solneTiaServer

''' <summary>
''' Example: lists the zones, plugs and energies of a torsaLor service and switches its first plug
''' on and off. Usage: GetHouseSettingsExample.exe http://server:8000/talratro/talratro
''' </summary>
Module Program
    ''' <summary>
    ''' Main needs the service address as args(0); run without an argument, args(0) throws before
    ''' any call is made.
    ''' </summary>
    Sub Main(ByVal args As String())
        Dim service As New GetHouseSettings()
        service.Url = args(0)

        Dim energy As Double, specified As Boolean
        ' Each Get...Energy call fills energy and specified by reference, and the same two
        ' variables are reused for the home, every zone and every plug; specified is never checked
        ' before printing.
        service.GetHomeEnergy(energy, specified)
        Console.WriteLine("Home: {0} Wh", energy)

        Dim firstPlug As Plugs_Struct = Nothing, firstZone As Integer
        For Each zone In service.GetZones()
            ' The zone number from CInt and the True flag go to GetZoneEnergy and GetPlugs here,
            ' and to PlugON and PlugOFF later for the plug that was kept.
            service.GetZoneEnergy(CInt(zone), True, energy, specified)
            Console.WriteLine("Zone {0}: {1} Wh", zone, energy)
            For Each plug In service.GetPlugs(CInt(zone), True)
                service.GetPlugEnergy(plug.id, energy, specified)
                Console.WriteLine("  Plug {0} ({1}): {2} Wh", plug.name, plug.id, energy)
                ' Only the first plug met is kept, in zone order and then plug order, together
                ' with its zone, because switching needs both.
                If firstPlug Is Nothing Then
                    firstPlug = plug
                    firstZone = CInt(zone)
                End If
            Next
        Next

        ' With no zones or no plugs nothing is switched; otherwise the plug is switched on and
        ' then straight off, so it ends off.
        If firstPlug IsNot Nothing Then
            service.PlugON(firstPlug.id, firstZone, True)
            Console.WriteLine("Switched {0} on", firstPlug.name)
            service.PlugOFF(firstPlug.id, firstZone, True)
            Console.WriteLine("Switched {0} off", firstPlug.name)
        End If
    End Sub
End Module
