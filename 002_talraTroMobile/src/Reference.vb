''' <summary>
''' Client side of the torsaLor service contract: one method per operation, each taking and
''' returning the wrapped message classes below. HouseSettingsClient implements it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IHouseSettings
    
    ''' <summary>
    ''' Each member takes and returns a wrapper object rather than plain values. HouseSettingsClient
    ''' implements these members privately, so code that holds a HouseSettingsClient calls its
    ''' public overloads with plain arguments, and only code typed as IHouseSettings sees these
    ''' wrapper forms.
    ''' </summary>
    Function GetZones(ByVal request As GetZonesRequest) As GetZonesResponse
    
    Function GetPlugs(ByVal request As GetPlugsRequest) As GetPlugsResponse
    
    Function GetHomeEnergy(ByVal request As GetHomeEnergyRequest) As GetHomeEnergyResponse
    
    Function GetZoneEnergy(ByVal request As GetZoneEnergyRequest) As GetZoneEnergyResponse
    
    Function GetPlugEnergy(ByVal request As GetPlugEnergyRequest) As GetPlugEnergyResponse
    
    Function PlugON(ByVal request As PlugONRequest) As PlugONResponse
    
    Function PlugOFF(ByVal request As PlugOFFRequest) As PlugOFFResponse
End Interface

''' <summary>
''' Has no fields, so it serializes to an empty root element. The ElementName must equal the
''' server's operation name, because the wrapped request body is this root element itself.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetZones", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetZonesRequest
    
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor, so every message class here keeps
    ''' one even when it has a field-setting overload.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetZonesResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetZonesResponse
    
    ''' <summary>
    ''' The server writes each zone as a string item in the serialization arrays namespace; with
    ''' any other item namespace the array reads back empty.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, [Namespace]:="http://torsaLor_Server", Order:=0),  _
     System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
    Public GetZonesResult() As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal GetZonesResult() As String)
        MyBase.New
        Me.GetZonesResult = GetZonesResult
    End Sub
End Class

''' <summary>
''' The wrapper for the zone-filtered plug query. ZoneID is its only body element.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetPlugs", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetPlugsRequest
    
    ''' <summary>
    ''' Integer is a value type, so ZoneID is always written and goes out as 0 when the caller never
    ''' sets it. The Order values fix the element sequence the server expects.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public ZoneID As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Used by HouseSettingsClient.GetPlugs to build the request from the caller's zone number.
    ''' </summary>
    Public Sub New(ByVal ZoneID As Integer)
        MyBase.New
        Me.ZoneID = ZoneID
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetPlugsResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetPlugsResponse
    
    ''' <summary>
    ''' Each plug comes as a Plugs_Struct element in the server's data contract namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, [Namespace]:="http://torsaLor_Server", Order:=0),  _
     System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/torsaLor.torsaLor_Server")>  _
    Public GetPlugsResult() As Plugs_Struct
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal GetPlugsResult() As Plugs_Struct)
        MyBase.New
        Me.GetPlugsResult = GetPlugsResult
    End Sub
End Class

''' <summary>
''' The home-wide energy query takes no arguments, so this wrapper is an empty root element like
''' GetZonesRequest.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetHomeEnergy", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetHomeEnergyRequest
    
    Public Sub New()
        MyBase.New
    End Sub
End Class

''' <summary>
''' Same layout as GetPlugsRequest, one Integer ZoneID at Order 0, but under its own root element
''' name so the server routes it to the zone energy operation.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetZoneEnergy", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetZoneEnergyRequest
    
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public ZoneID As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal ZoneID As Integer)
        MyBase.New
        Me.ZoneID = ZoneID
    End Sub
End Class

''' <summary>
''' The reply to PlugON carries no data. Success is known only because the call returned without
''' throwing.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="PlugONResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class PlugONResponse
    
    Public Sub New()
        MyBase.New
    End Sub
End Class

''' <summary>
''' Empty reply for PlugOFF. Like PlugONResponse, it is read only for the absence of an error.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="PlugOFFResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class PlugOFFResponse
    
    Public Sub New()
        MyBase.New
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetHomeEnergyResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetHomeEnergyResponse
    
    ''' <summary>
    ''' A plain Double, not nullable. Until deserialization assigns it, the field holds 0.0, so a
    ''' reply without this element cannot be told apart from a real reading of zero.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public GetHomeEnergyResult As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal GetHomeEnergyResult As Double)
        MyBase.New
        Me.GetHomeEnergyResult = GetHomeEnergyResult
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetZoneEnergyResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetZoneEnergyResponse
    
    ''' <summary>
    ''' Same shape as GetHomeEnergyResult, but for one zone's reading.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public GetZoneEnergyResult As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal GetZoneEnergyResult As Double)
        MyBase.New
        Me.GetZoneEnergyResult = GetZoneEnergyResult
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetPlugEnergy", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetPlugEnergyRequest
    
    ''' <summary>
    ''' IsNullable:=true makes a PlugID of Nothing go out as an explicitly nil element instead of
    ''' being left out of the message.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, [Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public PlugID As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal PlugID As String)
        MyBase.New
        Me.PlugID = PlugID
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="GetPlugEnergyResponse", [Namespace]:="http://torsaLor_Server")>  _
Public Class GetPlugEnergyResponse
    
    ''' <summary>
    ''' Energy for a single plug, with the same zero default as the other energy results.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public GetPlugEnergyResult As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal GetPlugEnergyResult As Double)
        MyBase.New
        Me.GetPlugEnergyResult = GetPlugEnergyResult
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="PlugON", [Namespace]:="http://torsaLor_Server")>  _
Public Class PlugONRequest
    
    ''' <summary>
    ''' PlugID is element 0 and ZoneID is element 1. Swapping the Order values would change the
    ''' element sequence on the wire, and the server would no longer match it to this layout.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, [Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public PlugID As String
    
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=1)>  _
    Public ZoneID As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Argument order follows the element order, so HouseSettingsClient.PlugON passes its arguments
    ''' straight through.
    ''' </summary>
    Public Sub New(ByVal PlugID As String, ByVal ZoneID As Integer)
        MyBase.New
        Me.PlugID = PlugID
        Me.ZoneID = ZoneID
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="PlugOFF", [Namespace]:="http://torsaLor_Server")>  _
Public Class PlugOFFRequest
    
    ''' <summary>
    ''' Mirrors PlugONRequest field for field. Only the root element name differs, and that selects
    ''' the switch-off operation.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, [Namespace]:="http://torsaLor_Server", Order:=0)>  _
    Public PlugID As String
    
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://torsaLor_Server", Order:=1)>  _
    Public ZoneID As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal PlugID As String, ByVal ZoneID As Integer)
        MyBase.New
        Me.PlugID = PlugID
        Me.ZoneID = ZoneID
    End Sub
End Class

''' <summary>
''' For each operation there is a private interface implementation that builds the invocation
''' description and calls the base Invoke. A public overload of the same name wraps plain arguments
''' into the request object, runs that call, and unwraps the result.
''' </summary>
<Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
Public Class HouseSettingsClient
    Inherits Microsoft.Tools.ServiceModel.CFClientBase(Of talraTro_Mobile.IHouseSettings)
    Implements talraTro_Mobile.IHouseSettings

    ''' <summary>
    ''' A shared, writable field. The parameterless constructor reads it when it runs, so assigning
    ''' a new address here affects only clients created afterwards and not ones already built.
    ''' </summary>
    Public Shared EndpointAddress As New System.ServiceModel.EndpointAddress("http://localhost:8000/talratro/talratro")
    Public Sub New()
        ' The default binding is plain SOAP 1.1 text over HTTP. For this binding,
        ' addProtectionRequirements returns at its first check and adds no requirements.
        Me.New(CreateDefaultBinding(), EndpointAddress)
    End Sub

    ''' <summary>
    ''' Use this overload to supply another binding or endpoint. Protection requirements are added
    ''' only when the supplied binding is recognised as a secure message binding.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
        ' This must run after the base constructor, because addProtectionRequirements adds to
        ' MyBase.Parameters.
        Me.addProtectionRequirements(binding)
    End Sub

    ''' <summary>
    ''' The Action and ReplyAction strings must match the server's contract exactly. The wrapped
    ''' flags tell the base class that the request and reply bodies are the whole wrapper elements
    ''' defined by the message classes.
    ''' </summary>
    Private Function GetZones(ByVal request As GetZonesRequest) As GetZonesResponse Implements talraTro_Mobile.IHouseSettings.GetZones
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/GetZones"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/GetZonesResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of GetZonesRequest, GetZonesResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' The result array is declared nullable, so this can return Nothing as well as an empty array,
    ''' and callers should handle both. Any failure in the call comes out of Invoke as an exception.
    ''' </summary>
    Public Function GetZones() As String()
        Dim inValue As New GetZonesRequest
        ' Overload resolution picks the private wrapper method because the argument is a
        ' GetZonesRequest.
        Dim retVal As GetZonesResponse = Me.GetZones(inValue)
        Return retVal.GetZonesResult
    End Function

    Private Function GetPlugs(ByVal request As GetPlugsRequest) As GetPlugsResponse Implements talraTro_Mobile.IHouseSettings.GetPlugs
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/GetPlugs"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/GetPlugsResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of GetPlugsRequest, GetPlugsResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' Returns the plugs of the given zone. As with GetZones, the nullable array means the result
    ''' can be Nothing.
    ''' </summary>
    Public Function GetPlugs(ByVal ZoneID As Integer) As Plugs_Struct()
        Dim inValue As New GetPlugsRequest(ZoneID)
        Dim retVal As GetPlugsResponse = Me.GetPlugs(inValue)
        Return retVal.GetPlugsResult
    End Function

    Private Function GetHomeEnergy(ByVal request As GetHomeEnergyRequest) As GetHomeEnergyResponse Implements talraTro_Mobile.IHouseSettings.GetHomeEnergy
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/GetHomeEnergy"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/GetHomeEnergyResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of GetHomeEnergyRequest, GetHomeEnergyResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' Wraps an empty request and returns only the Double from the reply, so a missing value reads
    ''' as 0.0.
    ''' </summary>
    Public Function GetHomeEnergy() As Double
        Dim inValue As New GetHomeEnergyRequest
        Dim retVal As GetHomeEnergyResponse = Me.GetHomeEnergy(inValue)
        Return retVal.GetHomeEnergyResult
    End Function

    Private Function GetZoneEnergy(ByVal request As GetZoneEnergyRequest) As GetZoneEnergyResponse Implements talraTro_Mobile.IHouseSettings.GetZoneEnergy
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/GetZoneEnergy"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/GetZoneEnergyResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of GetZoneEnergyRequest, GetZoneEnergyResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' Sends the zone number and returns that zone's energy figure unchanged.
    ''' </summary>
    Public Function GetZoneEnergy(ByVal ZoneID As Integer) As Double
        Dim inValue As New GetZoneEnergyRequest(ZoneID)
        Dim retVal As GetZoneEnergyResponse = Me.GetZoneEnergy(inValue)
        Return retVal.GetZoneEnergyResult
    End Function

    Private Function GetPlugEnergy(ByVal request As GetPlugEnergyRequest) As GetPlugEnergyResponse Implements talraTro_Mobile.IHouseSettings.GetPlugEnergy
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/GetPlugEnergy"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/GetPlugEnergyResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of GetPlugEnergyRequest, GetPlugEnergyResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' PlugID is passed through as given. If it is Nothing, it is sent as a nil element rather than
    ''' omitted.
    ''' </summary>
    Public Function GetPlugEnergy(ByVal PlugID As String) As Double
        Dim inValue As New GetPlugEnergyRequest(PlugID)
        Dim retVal As GetPlugEnergyResponse = Me.GetPlugEnergy(inValue)
        Return retVal.GetPlugEnergyResult
    End Function

    ''' <summary>
    ''' Follows the same pattern as the other private operations. The only difference is the action
    ''' pair sent and expected for switching a plug on.
    ''' </summary>
    Private Function PlugON(ByVal request As PlugONRequest) As PlugONResponse Implements talraTro_Mobile.IHouseSettings.PlugON
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/PlugON"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/PlugONResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of PlugONRequest, PlugONResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' The reply object is received but never read, since it has no fields. A failed switch
    ''' surfaces only as an exception from the underlying Invoke.
    ''' </summary>
    Public Sub PlugON(ByVal PlugID As String, ByVal ZoneID As Integer)
        Dim inValue As New PlugONRequest(PlugID, ZoneID)
        Dim retVal As PlugONResponse = Me.PlugON(inValue)
    End Sub

    Private Function PlugOFF(ByVal request As PlugOFFRequest) As PlugOFFResponse Implements talraTro_Mobile.IHouseSettings.PlugOFF
        Dim invoke_info As New Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).CFInvokeInfo
        invoke_info.Action = "http://torsaLor_Server/IHouseSettings/PlugOFF"
        invoke_info.RequestIsWrapped = True
        invoke_info.ReplyAction = "http://torsaLor_Server/IHouseSettings/PlugOFFResponse"
        invoke_info.ResponseIsWrapped = True

        Return MyBase.Invoke(Of PlugOFFRequest, PlugOFFResponse)(invoke_info, request)
    End Function

    ''' <summary>
    ''' Takes the same arguments in the same order as PlugON. Only the request type and action
    ''' differ.
    ''' </summary>
    Public Sub PlugOFF(ByVal PlugID As String, ByVal ZoneID As Integer)
        Dim inValue As New PlugOFFRequest(PlugID, ZoneID)
        Dim retVal As PlugOFFResponse = Me.PlugOFF(inValue)
    End Sub

    ''' <summary>
    ''' In a CustomBinding the transport element must come last, so the encoder is added before
    ''' HTTP. MessageVersion.Soap11 carries no WS-Addressing, which decides the branch taken in
    ''' addProtectionRequirements when this binding is used with security.
    ''' </summary>
    Public Shared Function CreateDefaultBinding() As System.ServiceModel.Channels.Binding
        Dim result As New System.ServiceModel.Channels.CustomBinding
        result.Elements.Add(New System.ServiceModel.Channels.TextMessageEncodingBindingElement(System.ServiceModel.Channels.MessageVersion.Soap11, System.Text.Encoding.UTF8))
        result.Elements.Add(New System.ServiceModel.Channels.HttpTransportBindingElement)
        Return result
    End Function
    ''' <summary>
    ''' For secure bindings, every request action is registered for both incoming signature and
    ''' incoming encryption parts. The outgoing side is then registered either per reply action or
    ''' under a wildcard, depending on the binding's addressing version.
    ''' </summary>
    Private Sub addProtectionRequirements(ByVal binding As System.ServiceModel.Channels.Binding)
        ' Non-secure bindings, including the default one, leave here and add nothing to
        ' Parameters.
        If Not (Microsoft.Tools.ServiceModel.CFClientBase(Of IHouseSettings).IsSecureMessageBinding(binding)) Then Return
        Dim requirements As New System.ServiceModel.Security.ChannelProtectionRequirements

        ' The GetZones through PlugOFF request actions each appear twice below, once per part
        ' collection. Adding an operation to the contract without adding its pair of lines here
        ' would leave that operation out of the requirements.
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZones", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZones", requirements.IncomingEncryptionParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugs", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugs", requirements.IncomingEncryptionParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetHomeEnergy", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetHomeEnergy", requirements.IncomingEncryptionParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZoneEnergy", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZoneEnergy", requirements.IncomingEncryptionParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugEnergy", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugEnergy", requirements.IncomingEncryptionParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugON", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugON", requirements.IncomingEncryptionParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugOFF", requirements.IncomingSignatureParts, True)
        ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugOFF", requirements.IncomingEncryptionParts, True)
        ' Without an addressing version, the outgoing parts are registered under the wildcard
        ' action for all messages instead of under each named reply action.
        If (binding.MessageVersion.Addressing Is System.ServiceModel.Channels.AddressingVersion.None) Then
            ApplyProtection("*", requirements.OutgoingSignatureParts, True)
            ApplyProtection("*", requirements.OutgoingEncryptionParts, True)
        Else
            ' Here the binding uses addressing, so each reply action gets its own signature and
            ' encryption entries, matching the request actions listed above.
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZonesResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZonesResponse", requirements.OutgoingEncryptionParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugsResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugsResponse", requirements.OutgoingEncryptionParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetHomeEnergyResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetHomeEnergyResponse", requirements.OutgoingEncryptionParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZoneEnergyResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetZoneEnergyResponse", requirements.OutgoingEncryptionParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugEnergyResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/GetPlugEnergyResponse", requirements.OutgoingEncryptionParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugONResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugONResponse", requirements.OutgoingEncryptionParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugOFFResponse", requirements.OutgoingSignatureParts, True)
            ApplyProtection("http://torsaLor_Server/IHouseSettings/PlugOFFResponse", requirements.OutgoingEncryptionParts, True)
        End If
        ' The finished requirements are handed to the base class's parameter collection. This step
        ' is reached only when the secure-binding check at the top succeeded.
        MyBase.Parameters.Add(requirements)
    End Sub
End Class
