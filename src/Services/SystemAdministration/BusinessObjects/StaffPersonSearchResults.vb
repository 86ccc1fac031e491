' Holds one row of a staff search as a data contract: the name parts, a Guid ID, a user ID, a
' status, a LockedIn flag and a single string of local agencies. The contract name is
' StaffPersonSearchResult, and serializers and clients match on that name, not on the file. All
' nine properties are plain pass-throughs to private fields and are written alphabetically.
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="StaffPersonSearchResult", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class StaffPersonSearchResult
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        Private FirstNameField As String

        Private IDField As System.Guid

        Private LastNameField As String

        ''' <summary>
        ''' LastNameSuffix may be Nothing, and nothing here combines it with LastName for display.
        ''' </summary>
        Private LastNameSuffixField As String

        ''' <summary>
        ''' The agencies arrive as one string, not a list; nothing here splits, trims or validates
        ''' it.
        ''' </summary>
        Private LocalAgenciesField As String

        ''' <summary>
        ''' A Boolean cannot be absent, so an entry with no value reads and sends False.
        ''' </summary>
        Private LockedInField As Boolean

        ''' <summary>
        ''' MiddleInitial is a String, so nothing limits it to one character.
        ''' </summary>
        Private MiddleInitialField As String

        Private StatusField As String

        ''' <summary>
        ''' The field and property use UserId casing, unlike UserID in the other types. The
        ''' DataMember name follows the property, so the wire member is UserId, and XML matching is
        ''' case-sensitive.
        ''' </summary>
        Private UserIdField As String

        <DataMember()> _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set(ByVal value As String)
                Me.FirstNameField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set(ByVal value As String)
                Me.LastNameField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LastNameSuffix() As String
            Get
                Return Me.LastNameSuffixField
            End Get
            Set(ByVal value As String)
                Me.LastNameSuffixField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LocalAgencies() As String
            Get
                Return Me.LocalAgenciesField
            End Get
            Set(ByVal value As String)
                Me.LocalAgenciesField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LockedIn() As Boolean
            Get
                Return Me.LockedInField
            End Get
            Set(ByVal value As Boolean)
                Me.LockedInField = value
            End Set
        End Property

        <DataMember()> _
        Public Property MiddleInitial() As String
            Get
                Return Me.MiddleInitialField
            End Get
            Set(ByVal value As String)
                Me.MiddleInitialField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As String)
                Me.StatusField = value
            End Set
        End Property

        <DataMember()> _
        Public Property UserId() As String
            Get
                Return Me.UserIdField
            End Get
            Set(ByVal value As String)
                Me.UserIdField = value
            End Set
        End Property
    End Class


End Namespace
