' Carries one error log entry as returned by a log search. The entry records where the error
' happened (computer, system name, data source, source), what happened (description, stack trace,
' log type), when it happened and was inserted, who was involved, and the session if there was
' one. Each of the fifteen properties is a plain get and set over its own field and is marked
' DataMember, so all of them serialize. They are written in alphabetical order because no Order is
' given. The strings are unchecked and may be Nothing or of any length.
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="SearchErrorLogs", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class SearchErrorLogs
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' Computer and SystemName are separate strings, and neither is derived from the other.
        ''' </summary>
        Private ComputerField As String

        ''' <summary>
        ''' DBSource and Source are distinct strings, both kept exactly as given.
        ''' </summary>
        Private DBSourceField As String

        Private DescriptionField As String

        ''' <summary>
        ''' ErrorDt and InsertDt are separate Date values, and nothing here requires one to follow
        ''' the other.
        ''' </summary>
        Private ErrorDtField As Date

        ''' <summary>
        ''' ErrorLogType is a free string, not an enumeration, so any text is accepted.
        ''' </summary>
        Private ErrorLogTypeField As String

        ''' <summary>
        ''' This grouping number is a non-nullable Integer, so an entry built without one shows 0.
        ''' </summary>
        Private FFIDGroupingField As Integer

        Private IDField As System.Guid

        Private InsertDtField As Date

        Private NameField As String

        ''' <summary>
        ''' Nothing marks an entry with no session and serializes as nil, not as a default Guid.
        ''' </summary>
        Private SessionIDField As Nullable(Of System.Guid)

        Private SourceField As String

        ''' <summary>
        ''' The stack trace is stored and serialized whole, with no trimming or length limit in this
        ''' class.
        ''' </summary>
        Private StackTraceField As String

        ''' <summary>
        ''' Status here is plain text with no fixed set of values.
        ''' </summary>
        Private StatusField As String

        Private SystemNameField As String

        ''' <summary>
        ''' UserID is a string here, while the ID and SessionID members are Guids; it is kept as
        ''' given.
        ''' </summary>
        Private UserIDField As String

        <DataMember()> _
        Public Property Computer() As String
            Get
                Return Me.ComputerField
            End Get
            Set(ByVal value As String)
                Me.ComputerField = value
            End Set
        End Property

        <DataMember()> _
        Public Property DBSource() As String
            Get
                Return Me.DBSourceField
            End Get
            Set(ByVal value As String)
                Me.DBSourceField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set(ByVal value As String)
                Me.DescriptionField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ErrorDt() As Date
            Get
                Return Me.ErrorDtField
            End Get
            Set(ByVal value As Date)
                Me.ErrorDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ErrorLogType() As String
            Get
                Return Me.ErrorLogTypeField
            End Get
            Set(ByVal value As String)
                Me.ErrorLogTypeField = value
            End Set
        End Property

        <DataMember()> _
        Public Property FFIDGrouping() As Integer
            Get
                Return Me.FFIDGroupingField
            End Get
            Set(ByVal value As Integer)
                Me.FFIDGroupingField = value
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
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(ByVal value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                Me.NameField = value
            End Set
        End Property

        <DataMember()> _
        Public Property SessionID() As Nullable(Of System.Guid)
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As Nullable(Of System.Guid))
                Me.SessionIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Source() As String
            Get
                Return Me.SourceField
            End Get
            Set(ByVal value As String)
                Me.SourceField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StackTrace() As String
            Get
                Return Me.StackTraceField
            End Get
            Set(ByVal value As String)
                Me.StackTraceField = value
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
        Public Property SystemName() As String
            Get
                Return Me.SystemNameField
            End Get
            Set(ByVal value As String)
                Me.SystemNameField = value
            End Set
        End Property

        <DataMember()> _
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set(ByVal value As String)
                Me.UserIDField = value
            End Set
        End Property
    End Class


End Namespace
