' Maps an Entity Framework ObjectContext onto six entity sets and defines the EntityObject classes
' held in them. Each set's ObjectQuery is built on first read and cached for the context's life.
' The AddTo methods place new objects in a named set so they are inserted when the context saves.
' Every scalar setter runs one order: partial Changing hook, change-tracking notice, validation by
' StructuralObject.SetValidValue, store, changed notice, partial Changed hook. Related objects are
' reached through the RelationshipManager by association and role: PLUG_ID joins PLUGS to ENERGY,
' ZONE_ID joins ZONES to PLUGS, SCENARIO_ID joins SCENARIOS to SCENARIO_UNITS.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Entity.Core.EntityClient
Imports System.Data.Entity.Core.Objects
Imports System.Data.Entity.Core.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Namespace talraTroModel
Partial Public Class talraTroEntities
    Inherits ObjectContext

    #Region "Constructors"

    ''' <summary>
    ''' The connection string named talraTroEntities is looked up in the application config. The
    ''' second argument is the entity container name and must match the model.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=talraTroEntities", "talraTroEntities")
    End Sub

    ''' <summary>
    ''' Accepts a full entity connection string or a different name= reference; the container name
    ''' stays fixed, so whatever metadata the string points to must define a talraTroEntities
    ''' container.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "talraTroEntities")
    End Sub

    ''' <summary>
    ''' Runs on an EntityConnection the caller built instead of resolving one from configuration;
    ''' the same fixed container name applies to its metadata.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "talraTroEntities")
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    ''' <summary>
    ''' Browsable(False) only hides these set properties from designer property grids; code reads
    ''' them as usual.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property ENERGY() As ObjectQuery(Of ENERGY)
        Get
            ' Built once on first read and kept in the field below, so later reads on this context
            ' return the same ObjectQuery instance.
            If (Me._ENERGY Is Nothing) Then
                ' The bracketed text is an Entity SQL reference to the entity set, not to the
                ' type; it must match the set name in the container.
                Me._ENERGY = MyBase.CreateQuery(Of ENERGY)("[ENERGY]")
            End If
            Return Me._ENERGY
        End Get
    End Property
    ''' <summary>
    ''' Caches the query definition only, not rows: every enumeration of the returned ObjectQuery
    ''' goes to the store again.
    ''' </summary>
    Private _ENERGY As ObjectQuery(Of ENERGY)

    <Browsable(False)>
    Public ReadOnly Property House() As ObjectQuery(Of House)
        Get
            ' Same lazy build as ENERGY; the field belongs to the instance, so two contexts never
            ' share a House query.
            If (Me._House Is Nothing) Then
                ' Renaming the House set in the model without changing this string breaks this
                ' query.
                Me._House = MyBase.CreateQuery(Of House)("[House]")
            End If
            Return Me._House
        End Get
    End Property
    Private _House As ObjectQuery(Of House)

    <Browsable(False)>
    Public ReadOnly Property PLUGS() As ObjectQuery(Of PLUGS)
        Get
            ' PLUGS is named both in this query and in AddToPLUGS, so the two strings must follow
            ' the set name together.
            If (Me._PLUGS Is Nothing) Then
                Me._PLUGS = MyBase.CreateQuery(Of PLUGS)("[PLUGS]")
            End If
            Return Me._PLUGS
        End Get
    End Property
    Private _PLUGS As ObjectQuery(Of PLUGS)

    <Browsable(False)>
    Public ReadOnly Property ZONES() As ObjectQuery(Of ZONES)
        Get
            If (Me._ZONES Is Nothing) Then
                ' For ZONES, as for ENERGY, House and PLUGS, the set name equals the type name, so
                ' [ZONES] names both.
                Me._ZONES = MyBase.CreateQuery(Of ZONES)("[ZONES]")
            End If
            Return Me._ZONES
        End Get
    End Property
    Private _ZONES As ObjectQuery(Of ZONES)

    <Browsable(False)>
    Public ReadOnly Property SCENARIOSSet() As ObjectQuery(Of SCENARIOS)
        Get
            If (Me._SCENARIOSSet Is Nothing) Then
                ' Here the set and type names differ: SCENARIOS objects live in SCENARIOSSet, and
                ' the query must name the set, so [SCENARIOS] would not resolve.
                Me._SCENARIOSSet = MyBase.CreateQuery(Of SCENARIOS)("[SCENARIOSSet]")
            End If
            Return Me._SCENARIOSSet
        End Get
    End Property
    ''' <summary>
    ''' Holds a query typed to SCENARIOS even though the field is named after the set.
    ''' </summary>
    Private _SCENARIOSSet As ObjectQuery(Of SCENARIOS)

    <Browsable(False)>
    Public ReadOnly Property SCENARIO_UNITSSet() As ObjectQuery(Of SCENARIO_UNITS)
        Get
            If (Me._SCENARIO_UNITSSet Is Nothing) Then
                ' Same split as the scenarios set: SCENARIO_UNITS objects are queried through
                ' [SCENARIO_UNITSSet].
                Me._SCENARIO_UNITSSet = MyBase.CreateQuery(Of SCENARIO_UNITS)("[SCENARIO_UNITSSet]")
            End If
            Return Me._SCENARIO_UNITSSet
        End Get
    End Property
    Private _SCENARIO_UNITSSet As ObjectQuery(Of SCENARIO_UNITS)

    #End Region
    #Region "AddTo Methods"

    ''' <summary>
    ''' Deprecated Method for adding a new object to the ENERGY EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToENERGY(ByVal eNERGY As ENERGY)
        ' AddObject puts the entity in the Added state under the ENERGY set; nothing reaches the
        ' database until SaveChanges runs on this context.
        MyBase.AddObject("ENERGY", eNERGY)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the House EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToHouse(ByVal house As House)
        ' House carries no navigation properties, so AddObject brings in only this one object.
        MyBase.AddObject("House", house)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the PLUGS EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToPLUGS(ByVal pLUGS As PLUGS)
        ' AddObject also adds related objects reachable through navigation properties that the
        ' context does not yet track, such as the plug's ZONES or its ENERGY rows.
        MyBase.AddObject("PLUGS", pLUGS)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the ZONES EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToZONES(ByVal zONES As ZONES)
        ' A zone added here also brings in any untracked PLUGS already placed in its PLUGS
        ' collection.
        MyBase.AddObject("ZONES", zONES)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the SCENARIOSSet EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToSCENARIOSSet(ByVal sCENARIOS As SCENARIOS)
        ' The set name SCENARIOSSet is required here; the type name SCENARIOS does not name any
        ' set of this container.
        MyBase.AddObject("SCENARIOSSet", sCENARIOS)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the SCENARIO_UNITSSet EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToSCENARIO_UNITSSet(ByVal sCENARIO_UNITS As SCENARIO_UNITS)
        ' As with scenarios, units are added under SCENARIO_UNITSSet, the same name the query
        ' property uses.
        MyBase.AddObject("SCENARIO_UNITSSet", sCENARIO_UNITS)
    End Sub

    #End Region
End Class

#Region "Entities"
''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="talraTroModel", Name:="ENERGY")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class ENERGY
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new ENERGY object.
    ''' </summary>
    ''' <param name="pLUG_ID">Initial value of PLUG_ID.</param>
    ''' <param name="dATE">Initial value of DATE.</param>
    ''' <param name="aCTION">Initial value of ACTION.</param>
    Public Shared Function CreateENERGY(pLUG_ID As String, [dATE] As Date, aCTION As Boolean) As ENERGY
        ' The factory sets only the three key properties, and each assignment runs the validating
        ' setter, so a Nothing pLUG_ID throws a ConstraintException here.
        Dim newEnergy As ENERGY = New ENERGY()
        newEnergy.PLUG_ID = pLUG_ID
        ' DATE is stored as given; this class does no rounding or time-zone handling.
        newEnergy.DATE = [dATE]
        ' PLUG_ID, DATE and ACTION together form the key: for plug A1 at the same moment, one True
        ' and one False row are distinct, but a second True row is a duplicate key.
        newEnergy.ACTION = aCTION
        Return newEnergy
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property PLUG_ID() As String
        Get
            ' Returns the stored field; reading a key property never loads or checks anything.
            Return Me._PLUG_ID
        End Get
        Set
            ' The Changing hook sees the incoming value while the old one is still stored, so a
            ' partial implementation can reject it by throwing before anything changes.
            Me.OnPLUG_IDChanging(value)
            ' Must precede the write so the tracker records the original value; because PLUG_ID is
            ' part of the key, on an entity attached as an existing row this call throws instead
            ' of allowing the change.
            Me.ReportPropertyChanging("PLUG_ID")
            ' isNullable false makes SetValidValue throw a ConstraintException on Nothing, so the
            ' field keeps its old value.
            Me._PLUG_ID = StructuralObject.SetValidValue(value, false, "PLUG_ID")
            ' Called after the store so the tracker marks PLUG_ID modified and PropertyChanged
            ' listeners read the new value.
            Me.ReportPropertyChanged("PLUG_ID")
            ' The Changed hook runs last, after the new value has been stored and reported.
            Me.OnPLUG_IDChanged
        End Set
    End Property
    Private _PLUG_ID As String
    Partial Private Sub OnPLUG_IDChanging(value As String)
    End Sub
    Partial Private Sub OnPLUG_IDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property [DATE]() As Date
        Get
            Return Me._DATE
        End Get
        Set
            Me.OnDATEChanging(value)
            Me.ReportPropertyChanging("DATE")
            ' Date is a value type, so there is no null check; an ENERGY made with New instead of
            ' CreateENERGY keeps Date's default value in this key part.
            Me._DATE = StructuralObject.SetValidValue(value, "DATE")
            Me.ReportPropertyChanged("DATE")
            Me.OnDATEChanged
        End Set
    End Property
    Private _DATE As Date
    Partial Private Sub OnDATEChanging(value As Date)
    End Sub
    Partial Private Sub OnDATEChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ACTION() As Boolean
        Get
            Return Me._ACTION
        End Get
        Set
            Me.OnACTIONChanging(value)
            Me.ReportPropertyChanging("ACTION")
            ' The Boolean overload only passes the value through; ACTION is a key part, so the
            ' same key rule as PLUG_ID applies through the preceding notice.
            Me._ACTION = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ACTION")
            Me.OnACTIONChanged
        End Set
    End Property
    Private _ACTION As Boolean
    Partial Private Sub OnACTIONChanging(value As Boolean)
    End Sub
    Partial Private Sub OnACTIONChanged()
    End Sub

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <BrowsableAttribute(false)>
    <EdmRelationshipNavigationPropertyAttribute("talraTroModel", "PLUG_ID", "PLUGS")>
    Public Property PLUGS() As PLUGS
        Get
            ' Reads Value of the reference at the PLUGS end of association PLUG_ID; when the
            ' related plug is not loaded or not linked this is Nothing, and PLUGSReference.Load
            ' fetches it explicitly.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLUGS)("talraTroModel.PLUG_ID", "PLUGS").Value
        End Get
        Set
            ' Setting Value links this reading to the given plug through the same association end;
            ' assigning Nothing clears the link.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLUGS)("talraTroModel.PLUG_ID", "PLUGS").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false)>
    <DataMemberAttribute()>
    Public Property PLUGSReference() As EntityReference(Of PLUGS)
        Get
            ' Returns the EntityReference itself, whose Load, IsLoaded and EntityKey work without
            ' touching Value; unlike PLUGS above it carries DataMember, so data-contract
            ' serialization carries the link through this property.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of PLUGS)("talraTroModel.PLUG_ID", "PLUGS")
        End Get
        Set
            ' Nothing is ignored, so this setter never clears the link; InitializeRelatedReference
            ' attaches a reference restored by a serializer to this entity.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of PLUGS)("talraTroModel.PLUG_ID", "PLUGS", value)
            End If
        End Set
    End Property

    #End Region
End Class

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="talraTroModel", Name:="House")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class House
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new House object.
    ''' </summary>
    ''' <param name="ID">Initial value of ID.</param>
    ''' <param name="nAME">Initial value of NAME.</param>
    ''' <param name="fLOORS">Initial value of FLOORS.</param>
    Public Shared Function CreateHouse(ID As Integer, nAME As String, fLOORS As Integer) As House
        ' ID, NAME and FLOORS are the required values; lat and lon are nullable, so a new House
        ' leaves them Nothing.
        Dim newHouse As House = New House()
        newHouse.ID = ID
        newHouse.NAME = nAME
        newHouse.FLOORS = fLOORS
        Return newHouse
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            Me.OnIDChanging(value)
            Me.ReportPropertyChanging("ID")
            ' The Integer overload passes any value, 0 included; duplicate keys surface when the
            ' context tracks or saves two Houses with the same ID.
            Me._ID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ID")
            Me.OnIDChanged
        End Set
    End Property
    Private _ID As Integer
    Partial Private Sub OnIDChanging(value As Integer)
    End Sub
    Partial Private Sub OnIDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property NAME() As String
        Get
            Return Me._NAME
        End Get
        Set
            Me.OnNAMEChanging(value)
            Me.ReportPropertyChanging("NAME")
            ' NAME is required but not a key, so unlike ID it can change on a tracked House and is
            ' then saved as an update; Nothing throws a ConstraintException.
            Me._NAME = StructuralObject.SetValidValue(value, false, "NAME")
            Me.ReportPropertyChanged("NAME")
            Me.OnNAMEChanged
        End Set
    End Property
    Private _NAME As String
    Partial Private Sub OnNAMEChanging(value As String)
    End Sub
    Partial Private Sub OnNAMEChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()>
    <DataMemberAttribute()>
    Public Property lat() As Nullable(Of Decimal)
        Get
            Return Me._lat
        End Get
        Set
            Me.OnlatChanging(value)
            Me.ReportPropertyChanging("lat")
            ' lat takes Nothing without complaint, since the nullable overload has no null rule;
            ' clearing a coordinate is allowed.
            Me._lat = StructuralObject.SetValidValue(value, "lat")
            Me.ReportPropertyChanged("lat")
            Me.OnlatChanged
        End Set
    End Property
    Private _lat As Nullable(Of Decimal)
    Partial Private Sub OnlatChanging(value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnlatChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()>
    <DataMemberAttribute()>
    Public Property lon() As Nullable(Of Decimal)
        Get
            Return Me._lon
        End Get
        Set
            Me.OnlonChanging(value)
            Me.ReportPropertyChanging("lon")
            ' lon mirrors lat: optional, any Decimal accepted, no range check in this setter.
            Me._lon = StructuralObject.SetValidValue(value, "lon")
            Me.ReportPropertyChanged("lon")
            Me.OnlonChanged
        End Set
    End Property
    Private _lon As Nullable(Of Decimal)
    Partial Private Sub OnlonChanging(value As Nullable(Of Decimal))
    End Sub
    Partial Private Sub OnlonChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property FLOORS() As Integer
        Get
            Return Me._FLOORS
        End Get
        Set
            Me.OnFLOORSChanging(value)
            Me.ReportPropertyChanging("FLOORS")
            ' Any Integer, including zero or a negative count, passes this setter; it holds no
            ' limit of its own.
            Me._FLOORS = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FLOORS")
            Me.OnFLOORSChanged
        End Set
    End Property
    Private _FLOORS As Integer
    Partial Private Sub OnFLOORSChanging(value As Integer)
    End Sub
    Partial Private Sub OnFLOORSChanged()
    End Sub

    #End Region
End Class

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="talraTroModel", Name:="PLUGS")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class PLUGS
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new PLUGS object.
    ''' </summary>
    ''' <param name="ID">Initial value of ID.</param>
    ''' <param name="nAME">Initial value of NAME.</param>
    ''' <param name="wATT">Initial value of WATT.</param>
    ''' <param name="cODE">Initial value of CODE.</param>
    ''' <param name="sTATUS">Initial value of STATUS.</param>
    Public Shared Function CreatePLUGS(ID As String, nAME As String, wATT As Decimal, cODE As Integer, sTATUS As Boolean) As PLUGS
        ' All five properties are non-nullable, so the factory takes each one; the ZONES link is
        ' not set, so the new plug belongs to no zone until one is assigned.
        Dim newPlug As PLUGS = New PLUGS()
        newPlug.ID = ID
        newPlug.NAME = nAME
        newPlug.WATT = wATT
        newPlug.CODE = cODE
        newPlug.STATUS = sTATUS
        Return newPlug
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ID() As String
        Get
            Return Me._ID
        End Get
        Set
            Me.OnIDChanging(value)
            Me.ReportPropertyChanging("ID")
            ' Unlike House and ZONES, the plug key is a String; Nothing throws, and the same key
            ' rule as ENERGY.PLUG_ID applies once the plug is attached.
            Me._ID = StructuralObject.SetValidValue(value, false, "ID")
            Me.ReportPropertyChanged("ID")
            Me.OnIDChanged
        End Set
    End Property
    Private _ID As String
    Partial Private Sub OnIDChanging(value As String)
    End Sub
    Partial Private Sub OnIDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property NAME() As String
        Get
            Return Me._NAME
        End Get
        Set
            Me.OnNAMEChanging(value)
            Me.ReportPropertyChanging("NAME")
            ' Required non-key String: it can be renamed on a tracked plug, but Nothing raises a
            ' ConstraintException.
            Me._NAME = StructuralObject.SetValidValue(value, false, "NAME")
            Me.ReportPropertyChanged("NAME")
            Me.OnNAMEChanged
        End Set
    End Property
    Private _NAME As String
    Partial Private Sub OnNAMEChanging(value As String)
    End Sub
    Partial Private Sub OnNAMEChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property WATT() As Decimal
        Get
            Return Me._WATT
        End Get
        Set
            Me.OnWATTChanging(value)
            Me.ReportPropertyChanging("WATT")
            ' The Decimal overload only passes the value on; no range or scale check happens here.
            Me._WATT = StructuralObject.SetValidValue(value, "WATT")
            Me.ReportPropertyChanged("WATT")
            Me.OnWATTChanged
        End Set
    End Property
    Private _WATT As Decimal
    Partial Private Sub OnWATTChanging(value As Decimal)
    End Sub
    Partial Private Sub OnWATTChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property CODE() As Integer
        Get
            Return Me._CODE
        End Get
        Set
            Me.OnCODEChanging(value)
            Me.ReportPropertyChanging("CODE")
            ' CODE is a plain non-key Integer with no range check in this setter.
            Me._CODE = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CODE")
            Me.OnCODEChanged
        End Set
    End Property
    Private _CODE As Integer
    Partial Private Sub OnCODEChanging(value As Integer)
    End Sub
    Partial Private Sub OnCODEChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property STATUS() As Boolean
        Get
            Return Me._STATUS
        End Get
        Set
            Me.OnSTATUSChanging(value)
            Me.ReportPropertyChanging("STATUS")
            ' STATUS is a required Boolean outside the key, so it can be flipped on a tracked plug
            ' and saved as an update.
            Me._STATUS = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("STATUS")
            Me.OnSTATUSChanged
        End Set
    End Property
    Private _STATUS As Boolean
    Partial Private Sub OnSTATUSChanging(value As Boolean)
    End Sub
    Partial Private Sub OnSTATUSChanged()
    End Sub

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <BrowsableAttribute(false)>
    <EdmRelationshipNavigationPropertyAttribute("talraTroModel", "PLUG_ID", "ENERGY")>
    Public ReadOnly Property ENERGY() As EntityCollection(Of ENERGY)
        Get
            ' Read-only: callers change a plug's readings through Add and Remove on this
            ' EntityCollection, which holds only the ENERGY objects loaded or added so far until
            ' its Load is called.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of ENERGY)("talraTroModel.PLUG_ID", "ENERGY")
        End Get
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <BrowsableAttribute(false)>
    <EdmRelationshipNavigationPropertyAttribute("talraTroModel", "ZONE_ID", "ZONES")>
    Public Property ZONES() As ZONES
        Get
            ' Reads the single zone on the ZONES end of ZONE_ID; Nothing when unlinked or not yet
            ' loaded, with ZONESReference.Load to fetch it.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ZONES)("talraTroModel.ZONE_ID", "ZONES").Value
        End Get
        Set
            ' Assigning a zone here and adding this plug to that zone's PLUGS collection produce
            ' the same link, since both sides share ZONE_ID.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ZONES)("talraTroModel.ZONE_ID", "ZONES").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false)>
    <DataMemberAttribute()>
    Public Property ZONESReference() As EntityReference(Of ZONES)
        Get
            ' Exposes the reference object so its EntityKey can be read or set without loading the
            ' zone.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ZONES)("talraTroModel.ZONE_ID", "ZONES")
        End Get
        Set
            ' Only a non-Nothing reference is initialized; Nothing leaves the current link
            ' untouched.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of ZONES)("talraTroModel.ZONE_ID", "ZONES", value)
            End If
        End Set
    End Property

    #End Region
End Class

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="talraTroModel", Name:="ZONES")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class ZONES
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new ZONES object.
    ''' </summary>
    ''' <param name="ID">Initial value of ID.</param>
    ''' <param name="fLOOR_ID">Initial value of FLOOR_ID.</param>
    Public Shared Function CreateZONES(ID As Integer, fLOOR_ID As Integer) As ZONES
        ' Both required Integers are set; FLOOR_ID is a plain column with no navigation property,
        ' so no floor object is linked or checked here.
        Dim newZone As ZONES = New ZONES()
        newZone.ID = ID
        newZone.FLOOR_ID = fLOOR_ID
        Return newZone
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            Me.OnIDChanging(value)
            Me.ReportPropertyChanging("ID")
            ' Integer key passed through unchanged; the same key rule as the other keys applies
            ' once the zone is attached.
            Me._ID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ID")
            Me.OnIDChanged
        End Set
    End Property
    Private _ID As Integer
    Partial Private Sub OnIDChanging(value As Integer)
    End Sub
    Partial Private Sub OnIDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property FLOOR_ID() As Integer
        Get
            Return Me._FLOOR_ID
        End Get
        Set
            Me.OnFLOOR_IDChanging(value)
            Me.ReportPropertyChanging("FLOOR_ID")
            ' FLOOR_ID is not a key and has no range check, so any Integer, including 0, is
            ' stored.
            Me._FLOOR_ID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FLOOR_ID")
            Me.OnFLOOR_IDChanged
        End Set
    End Property
    Private _FLOOR_ID As Integer
    Partial Private Sub OnFLOOR_IDChanging(value As Integer)
    End Sub
    Partial Private Sub OnFLOOR_IDChanged()
    End Sub

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <BrowsableAttribute(false)>
    <EdmRelationshipNavigationPropertyAttribute("talraTroModel", "ZONE_ID", "PLUGS")>
    Public ReadOnly Property PLUGS() As EntityCollection(Of PLUGS)
        Get
            ' The many end of ZONE_ID: adding a plug here sets that plug's ZONES to this zone, and
            ' removing it clears that reference.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of PLUGS)("talraTroModel.ZONE_ID", "PLUGS")
        End Get
    End Property

    #End Region
End Class

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="talraTroModel", Name:="SCENARIOS")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class SCENARIOS
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new SCENARIOS object.
    ''' </summary>
    ''' <param name="ID">Initial value of ID.</param>
    ''' <param name="aCTION">Initial value of ACTION.</param>
    ''' <param name="tIME">Initial value of TIME.</param>
    ''' <param name="eNABLED">Initial value of ENABLED.</param>
    Public Shared Function CreateSCENARIOS(ID As Integer, aCTION As String, tIME As Date, eNABLED As Boolean) As SCENARIOS
        ' ID, ACTION, TIME and ENABLED are all required, so the factory takes each; the
        ' SCENARIO_UNITS collection starts empty.
        Dim newScenario As SCENARIOS = New SCENARIOS()
        newScenario.ID = ID
        newScenario.ACTION = aCTION
        newScenario.TIME = tIME
        newScenario.ENABLED = eNABLED
        Return newScenario
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            Me.OnIDChanging(value)
            Me.ReportPropertyChanging("ID")
            ' Integer key; the overload passes every value, so uniqueness is left to the context
            ' and the store.
            Me._ID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ID")
            Me.OnIDChanged
        End Set
    End Property
    Private _ID As Integer
    Partial Private Sub OnIDChanging(value As Integer)
    End Sub
    Partial Private Sub OnIDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ACTION() As String
        Get
            Return Me._ACTION
        End Get
        Set
            Me.OnACTIONChanging(value)
            Me.ReportPropertyChanging("ACTION")
            ' Unlike ENERGY.ACTION, a Boolean key part, this ACTION is a required non-key String;
            ' Nothing throws a ConstraintException.
            Me._ACTION = StructuralObject.SetValidValue(value, false, "ACTION")
            Me.ReportPropertyChanged("ACTION")
            Me.OnACTIONChanged
        End Set
    End Property
    Private _ACTION As String
    Partial Private Sub OnACTIONChanging(value As String)
    End Sub
    Partial Private Sub OnACTIONChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property TIME() As Date
        Get
            Return Me._TIME
        End Get
        Set
            Me.OnTIMEChanging(value)
            Me.ReportPropertyChanging("TIME")
            ' TIME is a non-nullable Date, so a scenario made with New keeps Date's default until
            ' this is set.
            Me._TIME = StructuralObject.SetValidValue(value, "TIME")
            Me.ReportPropertyChanged("TIME")
            Me.OnTIMEChanged
        End Set
    End Property
    Private _TIME As Date
    Partial Private Sub OnTIMEChanging(value As Date)
    End Sub
    Partial Private Sub OnTIMEChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ENABLED() As Boolean
        Get
            Return Me._ENABLED
        End Get
        Set
            Me.OnENABLEDChanging(value)
            Me.ReportPropertyChanging("ENABLED")
            ' ENABLED is a plain Boolean outside the key and may be toggled on a tracked scenario.
            Me._ENABLED = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ENABLED")
            Me.OnENABLEDChanged
        End Set
    End Property
    Private _ENABLED As Boolean
    Partial Private Sub OnENABLEDChanging(value As Boolean)
    End Sub
    Partial Private Sub OnENABLEDChanged()
    End Sub

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <BrowsableAttribute(false)>
    <EdmRelationshipNavigationPropertyAttribute("talraTroModel", "SCENARIO_ID", "SCENARIO_UNITS")>
    Public ReadOnly Property SCENARIO_UNITS() As EntityCollection(Of SCENARIO_UNITS)
        Get
            ' The many end of SCENARIO_ID: adding a unit here sets that unit's SCENARIOS to this
            ' scenario, the same link SCENARIO_UNITS.SCENARIOS sets from the other side.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of SCENARIO_UNITS)("talraTroModel.SCENARIO_ID", "SCENARIO_UNITS")
        End Get
    End Property

    #End Region
End Class

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="talraTroModel", Name:="SCENARIO_UNITS")>
<Serializable()>
<DataContract(IsReference:=True)>
Partial Public Class SCENARIO_UNITS
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new SCENARIO_UNITS object.
    ''' </summary>
    ''' <param name="ID">Initial value of ID.</param>
    ''' <param name="pLUG_ID">Initial value of PLUG_ID.</param>
    ''' <param name="zONE_ID">Initial value of ZONE_ID.</param>
    Public Shared Function CreateSCENARIO_UNITS(ID As Integer, pLUG_ID As String, zONE_ID As Integer) As SCENARIO_UNITS
        ' PLUG_ID and ZONE_ID are stored as plain values; this type has no navigation to PLUGS or
        ' ZONES, so its only navigated link is to a scenario.
        Dim newScenarioUnit As SCENARIO_UNITS = New SCENARIO_UNITS()
        newScenarioUnit.ID = ID
        newScenarioUnit.PLUG_ID = pLUG_ID
        newScenarioUnit.ZONE_ID = zONE_ID
        Return newScenarioUnit
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            Me.OnIDChanging(value)
            Me.ReportPropertyChanging("ID")
            ' Integer key; like the other Integer keys it falls under the key rule once the unit
            ' is attached.
            Me._ID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ID")
            Me.OnIDChanged
        End Set
    End Property
    Private _ID As Integer
    Partial Private Sub OnIDChanging(value As Integer)
    End Sub
    Partial Private Sub OnIDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property PLUG_ID() As String
        Get
            Return Me._PLUG_ID
        End Get
        Set
            Me.OnPLUG_IDChanging(value)
            Me.ReportPropertyChanging("PLUG_ID")
            ' Required String: Nothing throws a ConstraintException, and since it is not a key it
            ' may be changed on a tracked unit.
            Me._PLUG_ID = StructuralObject.SetValidValue(value, false, "PLUG_ID")
            Me.ReportPropertyChanged("PLUG_ID")
            Me.OnPLUG_IDChanged
        End Set
    End Property
    Private _PLUG_ID As String
    Partial Private Sub OnPLUG_IDChanging(value As String)
    End Sub
    Partial Private Sub OnPLUG_IDChanged()
    End Sub

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)>
    <DataMemberAttribute()>
    Public Property ZONE_ID() As Integer
        Get
            Return Me._ZONE_ID
        End Get
        Set
            Me.OnZONE_IDChanging(value)
            Me.ReportPropertyChanging("ZONE_ID")
            ' Plain Integer with no range check; nothing in this class ties it to a ZONES row.
            Me._ZONE_ID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ZONE_ID")
            Me.OnZONE_IDChanged
        End Set
    End Property
    Private _ZONE_ID As Integer
    Partial Private Sub OnZONE_IDChanging(value As Integer)
    End Sub
    Partial Private Sub OnZONE_IDChanged()
    End Sub

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute()>
    <SoapIgnoreAttribute()>
    <BrowsableAttribute(false)>
    <EdmRelationshipNavigationPropertyAttribute("talraTroModel", "SCENARIO_ID", "SCENARIOS")>
    Public Property SCENARIOS() As SCENARIOS
        Get
            ' Reads the owning scenario through the SCENARIOS end of SCENARIO_ID; Nothing when
            ' unlinked or not loaded.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of SCENARIOS)("talraTroModel.SCENARIO_ID", "SCENARIOS").Value
        End Get
        Set
            ' Assigning a scenario also puts this unit into that scenario's SCENARIO_UNITS
            ' collection; Nothing detaches it.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of SCENARIOS)("talraTroModel.SCENARIO_ID", "SCENARIOS").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false)>
    <DataMemberAttribute()>
    Public Property SCENARIOSReference() As EntityReference(Of SCENARIOS)
        Get
            ' The reference object itself, serialized as a data member so the scenario link
            ' survives data-contract serialization.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of SCENARIOS)("talraTroModel.SCENARIO_ID", "SCENARIOS")
        End Get
        Set
            ' A Nothing value is skipped, so deserialization without a reference keeps whatever
            ' link the unit already has.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of SCENARIOS)("talraTroModel.SCENARIO_ID", "SCENARIOS", value)
            End If
        End Set
    End Property

    #End Region
End Class

#End Region

End Namespace
