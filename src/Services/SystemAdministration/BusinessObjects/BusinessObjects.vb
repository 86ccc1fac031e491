' Declares data contracts that DataContractSerializer reads and writes for system administration
' messages. Every class stores each value in a private field behind a property, and only
' properties marked DataMember go on the wire, under their own names. ExtensionData holds any
' incoming members a class does not declare, so they survive a receive-and-resend round trip.
' WICBusinessObject carries change-tracking flags and uses KnownType to name the concrete types
' the serializer may meet where that base type is declared. TALMEBEXServiceException carries error
' details as plain data.
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

    ''' <summary>
    ''' The contract name and namespace given here, not the class name, are what the other side
    ''' matches on. Renaming the class is harmless, but changing either attribute value breaks the
    ''' match with the service's contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     DataContractAttribute(Name:="EBTMessageTypeReadOnlyDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects")> _
    Public Class EBTMessageTypeReadOnlyDatasetEntity
        Inherits Object
        Implements IExtensibleDataObject

        ''' <summary>
        ''' Holds members found in incoming data that this class does not declare; the serializer
        ''' writes them back out when the object is serialized again.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Plain flag with no logic here; it reads False when the incoming message omits it.
        ''' </summary>
        Private DisconnectedField As Boolean

        ''' <summary>
        ''' Deleted codes travel in their own array beside EBTMessageTypeCodeList; nothing in this
        ''' class keeps the two arrays consistent or free of duplicates.
        ''' </summary>
        Private EBTMessageTypeCodeDeletedListField() As EBTMessageTypeCode

        Private EBTMessageTypeCodeListField() As EBTMessageTypeCode

        ''' <summary>
        ''' Text messages returned with the data; Nothing when absent, so readers need to check
        ''' before iterating.
        ''' </summary>
        Private ServiceMessagesField() As String

        ''' <summary>
        ''' Guid is a value type, so an omitted or unset session reads as Guid.Empty rather than
        ''' Nothing.
        ''' </summary>
        Private SessionIDField As System.Guid

        ''' <summary>
        ''' Not marked DataMember: the serializer reaches it through IExtensibleDataObject, so it is
        ''' never written as a member of its own.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Without an explicit Name or Order, the wire name is the property name and members are
        ''' written in alphabetical order, so renaming a property changes the contract.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter hands out the stored array itself, so changing an element through it changes
        ''' this object's data.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property EBTMessageTypeCodeDeletedList() As EBTMessageTypeCode()
            Get
                Return Me.EBTMessageTypeCodeDeletedListField
            End Get
            Set(ByVal value As EBTMessageTypeCode())
                Me.EBTMessageTypeCodeDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' Stays Nothing if the message omits it; to callers, an empty array and a missing one are
        ''' distinct states.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property EBTMessageTypeCodeList() As EBTMessageTypeCode()
            Get
                Return Me.EBTMessageTypeCodeListField
            End Get
            Set(ByVal value As EBTMessageTypeCode())
                Me.EBTMessageTypeCodeListField = value
            End Set
        End Property

        ''' <summary>
        ''' Travels in the same object as the code lists, so one response carries both the data and
        ''' any messages about it.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property
    End Class

End Namespace

Namespace Services.Base.BusinessObjects

    ''' <summary>
    ''' Each KnownType entry lets the serializer accept that concrete type where a WICBusinessObject
    ''' is declared, and it writes the type name into the data. A type not listed here fails with a
    ''' SerializationException, so any new type sent in that position must be added to this list.
    ''' The order of these attributes, including the interleaved DataContract and
    ''' DebuggerStepThrough, has no effect.
    ''' </summary>
    <KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SearchErrorLogs)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffPersonSearchResult)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicStaff)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.StateReadOnly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicStaffRole)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.CodeType)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.CodeForeignLanguage)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageLogResponse)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageLogReadOnly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.LaptopDiffgram)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SynchronizationLogDetail)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SynchLogResult)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.OpenClinic)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.BatchLogResult)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SALaptopDiffgram)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SignatureImage)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgencySearch)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SynchClinic)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.LaptopInitialization)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.Laptop)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SyncGroup)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.AuthorizationKeys)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ProductCategory)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ParticipantProfile)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.FoodRuleProd)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.FoodRulePartProfile)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.FoodRule)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffRoleUnitPermissions)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffRoles)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffClinics)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.State)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.Zipcode)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.County)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.City)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputTemplate)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.UIOutputImage)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SystemParameter)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUnit)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUser)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityUnitPermission)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.SecurityRole)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.Message)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.MessageReadOnly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicList)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.LocalAgency)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.AvailableRoleUnit)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPCDetail)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageLog)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ErrorMessage)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.CacheConfig)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ClinicSearch)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.FamilyClinic)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.Clinic)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.BroadcastMessageReadOnly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.BroadcastMessage)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ForwardFacingID)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ActiveSession)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ActiveSessionReadOnly)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.ActiveSessionHeader)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.UserClinics)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTOnlineFileSequence)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.EBTMessageTypeCode)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.AvailableRole)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.StaffPerson)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.Code)), _
     DataContractAttribute(Name:="WICBusinessObject", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects"), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.BFPC)), _
     KnownType(GetType(Global.TALMEBEX.Services.SystemAdministration.BusinessObjects.PeerGroup)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class WICBusinessObject
        Inherits Object
        Implements IExtensibleDataObject

        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Change-tracking flag sent with the object. No setter in this class updates it, so it
        ''' reflects an edit only if the code making the edit sets it.
        ''' </summary>
        Private isChangedField As Boolean

        ''' <summary>
        ''' Marks an object not yet stored. The two flags are independent, so an object can be new
        ''' and changed, or neither, and nothing here enforces any combination.
        ''' </summary>
        Private isNewField As Boolean

        ''' <summary>
        ''' As in the other contracts, this is not a DataMember; the serializer fills it through
        ''' IExtensibleDataObject.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' The lower-case name stays as it is because the wire name equals the property name;
        ''' renaming it to IsChanged would stop matching the service.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property isChanged() As Boolean
            Get
                Return Me.isChangedField
            End Get
            Set(ByVal value As Boolean)
                Me.isChangedField = value
            End Set
        End Property

        ''' <summary>
        ''' Same naming rule as isChanged: the wire member is isNew.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property isNew() As Boolean
            Get
                Return Me.isNewField
            End Get
            Set(ByVal value As Boolean)
                Me.isNewField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inherits Object, not System.Exception, so it cannot be thrown or caught; it only carries
    ''' error details as serialized data.
    ''' </summary>
    <DataContractAttribute(Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class TALMEBEXServiceException
        Inherits Object
        Implements IExtensibleDataObject

        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Integer identifier of the error; 0 when the message omits it.
        ''' </summary>
        Private ErrorIdField As Integer

        ''' <summary>
        ''' Further exception texts beyond Message; Nothing when absent.
        ''' </summary>
        Private ExceptionsField() As String

        Private MessageField As String

        Private SourceField As String

        ''' <summary>
        ''' Stack trace as plain text; it is data only and unrelated to any live call stack on this
        ''' side.
        ''' </summary>
        Private StackTraceField As String

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' ErrorId, Exceptions, Message, Source and StackTrace are written in alphabetical order,
        ''' which here matches declaration order.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property ErrorId() As Integer
            Get
                Return Me.ErrorIdField
            End Get
            Set(ByVal value As Integer)
                Me.ErrorIdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Exceptions() As String()
            Get
                Return Me.ExceptionsField
            End Get
            Set(ByVal value As String())
                Me.ExceptionsField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set(ByVal value As String)
                Me.MessageField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the source text exactly as sent; no format is checked or imposed here.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property Source() As String
            Get
                Return Me.SourceField
            End Get
            Set(ByVal value As String)
                Me.SourceField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property StackTrace() As String
            Get
                Return Me.StackTraceField
            End Get
            Set(ByVal value As String)
                Me.StackTraceField = value
            End Set
        End Property
    End Class

End Namespace
