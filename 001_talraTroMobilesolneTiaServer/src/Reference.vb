' Wraps a SOAP web service that reports zones, plugs and energy use, and that switches plugs on
' and off. Calls go through SoapHttpClientProtocol, which serializes the argument array as
' document/literal XML and returns the reply parts as an object array. Each operation comes in
' three forms: a blocking call, a Begin method that starts it and returns an IAsyncResult, and an
' End method that takes that IAsyncResult and unpacks the same results. Plugs_Struct is the
' element type that GetPlugs deserializes its reply into.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding name and namespace given here are what the SOAP action and message attributes on
''' each method are resolved against.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IHouseSettings", [Namespace]:="http://tempuri.org/")>  _
Public Class GetHouseSettings
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Only the endpoint address is set here; callers can assign Url afterwards to target another
    ''' host before making any call.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Every call goes to this local address unless Url is changed first.
        Me.Url = "http://localhost:8000/talratro/talratro"
    End Sub
    
    ''' <summary>
    ''' The reply's string items are read in the serialization Arrays namespace, and with IsNullable
    ''' a nil array comes back as Nothing rather than an empty array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/GetZones", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetZones() As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> String()
        ' GetZones takes no parameters, so an empty argument array is sent.
        Dim results() As Object = Me.Invoke("GetZones", New Object(-1) {})
        ' The return value is always the first slot of the results array, cast back to its
        ' declared type.
        Return CType(results(0),String())
    End Function
    
    ''' <summary>
    ''' The state object is handed back through the IAsyncResult, and the callback runs when the
    ''' reply arrives; EndGetZones must later be called with that same IAsyncResult.
    ''' </summary>
    Public Function BeginGetZones(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetZones", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' EndInvoke blocks until the call finishes and rethrows any fault from the call here, not in
    ''' the Begin method.
    ''' </summary>
    Public Function EndGetZones(ByVal asyncResult As System.IAsyncResult) As String()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String())
    End Function
    
    ''' <summary>
    ''' ZoneIDSpecified follows the XmlSerializer "Specified" pattern: when it is False the ZoneID
    ''' element is left out of the request, so passing (5, False) sends no zone at all.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/GetPlugs", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetPlugs(ByVal ZoneID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ZoneIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/torsaLor.torsaLor_Server"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> Plugs_Struct()
        ' The argument order must match the parameter order of GetPlugs, because the serializer
        ' maps array slots to parameters by position.
        Dim results() As Object = Me.Invoke("GetPlugs", New Object() {ZoneID, ZoneIDSpecified})
        Return CType(results(0),Plugs_Struct())
    End Function
    
    ''' <summary>
    ''' BeginGetPlugs needs the same ZoneID and ZoneIDSpecified pair as the blocking call, in the
    ''' same order.
    ''' </summary>
    Public Function BeginGetPlugs(ByVal ZoneID As Integer, ByVal ZoneIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPlugs", New Object() {ZoneID, ZoneIDSpecified}, callback, asyncState)
    End Function
    
    Public Function EndGetPlugs(ByVal asyncResult As System.IAsyncResult) As Plugs_Struct()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Plugs_Struct())
    End Function
    
    ''' <summary>
    ''' The result comes back through ByRef parameters rather than a return value because the reply
    ''' carries both the number and its Specified flag.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/GetHomeEnergy", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub GetHomeEnergy(ByRef GetHomeEnergyResult As Double, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetHomeEnergyResultSpecified As Boolean)
        Dim results() As Object = Me.Invoke("GetHomeEnergy", New Object(-1) {})
        ' Slot 0 holds the energy value and slot 1 says whether the reply actually contained it;
        ' when the flag is False the Double is not a value from the service.
        GetHomeEnergyResult = CType(results(0),Double)
        GetHomeEnergyResultSpecified = CType(results(1),Boolean)
    End Sub
    
    Public Function BeginGetHomeEnergy(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetHomeEnergy", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Both out values are filled from the EndInvoke results in the same slot order as the blocking
    ''' GetHomeEnergy.
    ''' </summary>
    Public Sub EndGetHomeEnergy(ByVal asyncResult As System.IAsyncResult, ByRef GetHomeEnergyResult As Double, ByRef GetHomeEnergyResultSpecified As Boolean)
        Dim results() As Object = Me.EndInvoke(asyncResult)
        GetHomeEnergyResult = CType(results(0),Double)
        GetHomeEnergyResultSpecified = CType(results(1),Boolean)
    End Sub
    
    ''' <summary>
    ''' For example, GetZoneEnergy(3, True, e, s) sends zone 3 and, if the reply includes the value,
    ''' sets e to it and s to True.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/GetZoneEnergy", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub GetZoneEnergy(ByVal ZoneID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ZoneIDSpecified As Boolean, ByRef GetZoneEnergyResult As Double, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetZoneEnergyResultSpecified As Boolean)
        ' Only the two inputs go into the argument array; the ByRef outputs are filled from the
        ' reply afterwards.
        Dim results() As Object = Me.Invoke("GetZoneEnergy", New Object() {ZoneID, ZoneIDSpecified})
        GetZoneEnergyResult = CType(results(0),Double)
        GetZoneEnergyResultSpecified = CType(results(1),Boolean)
    End Sub
    
    Public Function BeginGetZoneEnergy(ByVal ZoneID As Integer, ByVal ZoneIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetZoneEnergy", New Object() {ZoneID, ZoneIDSpecified}, callback, asyncState)
    End Function
    
    Public Sub EndGetZoneEnergy(ByVal asyncResult As System.IAsyncResult, ByRef GetZoneEnergyResult As Double, ByRef GetZoneEnergyResultSpecified As Boolean)
        Dim results() As Object = Me.EndInvoke(asyncResult)
        GetZoneEnergyResult = CType(results(0),Double)
        GetZoneEnergyResultSpecified = CType(results(1),Boolean)
    End Sub
    
    ''' <summary>
    ''' PlugID is a nullable element, so passing Nothing sends an explicit nil PlugID instead of
    ''' leaving the element out.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/GetPlugEnergy", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub GetPlugEnergy(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PlugID As String, ByRef GetPlugEnergyResult As Double, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef GetPlugEnergyResultSpecified As Boolean)
        ' Unlike the zone calls, no Specified flag is sent with PlugID, since a String can already
        ' be Nothing.
        Dim results() As Object = Me.Invoke("GetPlugEnergy", New Object() {PlugID})
        GetPlugEnergyResult = CType(results(0),Double)
        GetPlugEnergyResultSpecified = CType(results(1),Boolean)
    End Sub
    
    Public Function BeginGetPlugEnergy(ByVal PlugID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPlugEnergy", New Object() {PlugID}, callback, asyncState)
    End Function
    
    Public Sub EndGetPlugEnergy(ByVal asyncResult As System.IAsyncResult, ByRef GetPlugEnergyResult As Double, ByRef GetPlugEnergyResultSpecified As Boolean)
        Dim results() As Object = Me.EndInvoke(asyncResult)
        GetPlugEnergyResult = CType(results(0),Double)
        GetPlugEnergyResultSpecified = CType(results(1),Boolean)
    End Sub
    
    ''' <summary>
    ''' PlugON sends the plug and the zone together; ZoneIDSpecified controls whether the zone
    ''' element appears in the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/PlugON", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub PlugON(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PlugID As String, ByVal ZoneID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ZoneIDSpecified As Boolean)
        ' No reply data is read; the call returns normally unless Invoke throws for a fault or a
        ' transport error.
        Me.Invoke("PlugON", New Object() {PlugID, ZoneID, ZoneIDSpecified})
    End Sub
    
    Public Function BeginPlugON(ByVal PlugID As String, ByVal ZoneID As Integer, ByVal ZoneIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("PlugON", New Object() {PlugID, ZoneID, ZoneIDSpecified}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' EndPlugON is still needed after BeginPlugON, to finish the call and surface any fault it
    ''' raised.
    ''' </summary>
    Public Sub EndPlugON(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' PlugOFF uses the same parameters and order as PlugON and differs only in the SOAP action it
    ''' sends.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://torsaLor_Server/IHouseSettings/PlugOFF", RequestNamespace:="http://torsaLor_Server", ResponseNamespace:="http://torsaLor_Server", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub PlugOFF(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PlugID As String, ByVal ZoneID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ZoneIDSpecified As Boolean)
        Me.Invoke("PlugOFF", New Object() {PlugID, ZoneID, ZoneIDSpecified})
    End Sub
    
    Public Function BeginPlugOFF(ByVal PlugID As String, ByVal ZoneID As Integer, ByVal ZoneIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("PlugOFF", New Object() {PlugID, ZoneID, ZoneIDSpecified}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' EndPlugOFF must be given the IAsyncResult returned by BeginPlugOFF.
    ''' </summary>
    Public Sub EndPlugOFF(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
End Class

''' <summary>
''' The XmlType namespace must match the namespace on the array items in GetPlugs, or the reply's
''' elements will not deserialize into this class.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/torsaLor.torsaLor_Server"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Plugs_Struct
    
    ''' <summary>
    ''' The backing fields are read and written only through the properties below, which are what
    ''' XmlSerializer uses.
    ''' </summary>
    Private idField As String
    
    Private nameField As String
    
    ''' <summary>
    ''' With IsNullable, a Nothing id is serialized as a nil element, and a nil element reads back
    ''' as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The name property follows the same nil handling as id.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class
