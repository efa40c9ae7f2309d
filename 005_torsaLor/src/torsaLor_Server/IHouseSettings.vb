' WCF service contract for a house server. Clients list zones and their plugs, read energy at
' house, zone or plug level, and switch plugs on or off. Zones are identified by integer and plugs
' by string, and switching needs both IDs.
Option Strict On
Option Explicit On


Namespace torsaLor_Server
    
    ''' <summary>
    ''' The contract namespace is part of the service's published identity, so changing it breaks
    ''' existing client proxies.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(Namespace:="http://torsaLor_Server")>  _
    Public Interface IHouseSettings
        
        <System.ServiceModel.OperationContractAttribute()>  _
        Function GetZones() As System.Collections.Generic.List(Of String)
        
        <System.ServiceModel.OperationContractAttribute()>  _
        Function GetPlugs(ByVal ZoneID As Integer) As System.Collections.Generic.List(Of Plugs_Struct)
        
        <System.ServiceModel.OperationContractAttribute()>  _
        Function GetHomeEnergy() As Double
        
        <System.ServiceModel.OperationContractAttribute()>  _
        Function GetZoneEnergy(ByVal ZoneID As Integer) As Double
        
        <System.ServiceModel.OperationContractAttribute()>  _
        Function GetPlugEnergy(ByVal PlugID As String) As Double
        
        ''' <summary>
        ''' Neither switch operation is one-way, so callers wait for completion and receive any
        ''' service fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute()>  _
        Sub PlugON(ByVal PlugID As String, ByVal ZoneID As Integer)
        
        <System.ServiceModel.OperationContractAttribute()>  _
        Sub PlugOFF(ByVal PlugID As String, ByVal ZoneID As Integer)
    End Interface
End Namespace
