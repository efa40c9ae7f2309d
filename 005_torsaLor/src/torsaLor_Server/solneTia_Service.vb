Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System
Imports System.Runtime.Serialization

Namespace torsaLor_Server
Public Class GetHouseSettings
    Implements IHouseSettings
 
    ''' <summary>
    ''' Returns every zone's ID as text, read through a fresh entity context that is disposed on
    ''' return; an empty ZONES table gives an empty list.
    ''' </summary>
    Function GetZones() As List(Of String) Implements IHouseSettings.GetZones

        Dim Zones As New List(Of String)

        Using DB_Context As New talraTroModel.talraTroEntities

            For Each Zone In (From c In DB_Context.ZONES Select c)
                Zones.Add(Zone.ID.ToString())

            Next

            Return Zones
        End Using

    End Function

    ''' <summary>
    ''' Builds one Plugs_Struct per plug whose zone ID equals ZoneID, copying only name and id; an
    ''' unknown zone yields an empty list rather than an error.
    ''' </summary>
    Function GetPlugs(ZoneID As Integer) As List(Of Plugs_Struct) Implements IHouseSettings.GetPlugs

        Dim Plugs As New List(Of Plugs_Struct)()

        Using DB_Context As New talraTroModel.talraTroEntities

            For Each Plug In (From c In DB_Context.PLUGS Where c.ZONES.ID = ZoneID Select c)

                Dim Settings As New Plugs_Struct

                Settings.name = Plug.NAME
                Settings.id = Plug.ID


                Plugs.Add(Settings)
            Next
            Return Plugs

        End Using

    End Function


    ''' <summary>
    ''' The three energy getters only forward to Calculations, so their units and results come from
    ''' there.
    ''' </summary>
    Function GetHomeEnergy() As Double Implements IHouseSettings.GetHomeEnergy
        Return Calculations.CalculateWatt_PerHome()
    End Function

    Function GetZoneEnergy(ZoneID As Integer) As Double Implements IHouseSettings.GetZoneEnergy
        Return Calculations.CalculateWatt_PerZone(ZoneID)
    End Function

    Function GetPlugEnergy(PlugID As String) As Double Implements IHouseSettings.GetPlugEnergy
        Return Calculations.CalculateWatt_PerPlug(PlugID)
    End Function


    ''' <summary>
    ''' Acts only when the stored status is off, so repeated calls add no duplicate ENERGY rows and
    ''' send no second command.
    ''' </summary>
    Sub PlugON(PlugID As String, ZoneID As Integer) Implements IHouseSettings.PlugON
        Using DB_Context As New talraTroModel.talraTroEntities

            ' First throws when no plug has this ID, so an unknown PlugID ends the call before
            ' anything changes.
            Dim Plug As talraTroModel.PLUGS = (From c In DB_Context.PLUGS Where c.ID = PlugID Select c).First
            If Not (Plug.STATUS) Then
                Plug.STATUS = True

                ' ACTION True marks a switch-on event, stamped with local time and linked to the
                ' plug through its ENERGY collection.
                Dim MyEnergy As New talraTroModel.ENERGY
                MyEnergy.ACTION = True
                MyEnergy.DATE = Date.Now()
                Plug.ENERGY.Add(MyEnergy)

                ' Status and energy row are saved before x10Controlling is called; if that call
                ' throws, the database still records the plug as on.
                DB_Context.SaveChanges()

                ' The zone sent is the caller's ZoneID, not one read from the plug row, paired
                ' with the plug's stored CODE.
                Call x10Controlling.PlugON(ZoneID, Plug.CODE)
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Mirrors PlugON: acts only when the plug is on, records an ENERGY row with ACTION False,
    ''' saves, then calls x10Controlling.PlugOFF.
    ''' </summary>
    Sub PlugOFF(PlugID As String, ZoneID As Integer) Implements IHouseSettings.PlugOFF
        Using DB_Context As New talraTroModel.talraTroEntities

            Dim Plug As talraTroModel.PLUGS = (From c In DB_Context.PLUGS Where c.ID = PlugID Select c).First
            If Plug.STATUS Then
                Plug.STATUS = False

                Dim MyEnergy As New talraTroModel.ENERGY
                MyEnergy.ACTION = False
                MyEnergy.DATE = Date.Now()
                Plug.ENERGY.Add(MyEnergy)

                DB_Context.SaveChanges()
                Call x10Controlling.PlugOFF(ZoneID, Plug.CODE)
            End If
        End Using

    End Sub

End Class

''' <summary>
''' Only the fields marked DataMember, name and id, are serialized to clients.
''' </summary>
<DataContract()>
Public Class Plugs_Struct
    'For Communication with the service
    <DataMember()>
    Public name As String
    <DataMember()>
    Public id As String
End Class

''' <summary>
''' The constructor opens the host and then waits for console input, so construction returns only
''' after Enter is pressed or a communication error is caught.
''' </summary>
Friend Class Server
    Implements IDisposable
    Private serviceHost As ServiceHost

    Sub New()


        Dim myHost As String = Net.Dns.GetHostEntry(Net.Dns.GetHostName()).AddressList(0).ToString()
        Dim baseAddress As New Uri(String.Format("http://localhost:8000/talratro", myHost))
        ' GetHouseSettings has no fields, so the instances the host creates share state only
        ' through the database.
        serviceHost = New ServiceHost(GetType(GetHouseSettings), baseAddress)


        Try

            'Add the endpoint to the Measure service
            serviceHost.AddServiceEndpoint(GetType(IHouseSettings), New BasicHttpBinding(), "talratro")

            'Add the metadata to the service (for the client to know the service, get the manifest to construct the proxy class
            Dim smb As New ServiceMetadataBehavior()
            smb.HttpGetEnabled = True
            serviceHost.Description.Behaviors.Add(smb)

            'Start the Web service
            serviceHost.Open()

            'Console application for testing
            Console.WriteLine("Service is running at " + baseAddress.ToString())
            Console.WriteLine("Press <ENTER> to terminate")
            Console.ReadLine()

        Catch ce As CommunicationException
            Console.WriteLine("An exception occured: {0}", ce.Message)
            ' Abort drops the host at once instead of closing it gracefully.
            serviceHost.Abort()

        End Try

    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Close lets calls in progress finish before the host shuts down.
        serviceHost.Close()
    End Sub

End Class

End Namespace
