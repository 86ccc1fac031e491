' Holds a role's ID and Name plus two arrays of AvailableRoleUnit entries as a serializable data
' contract; one array is named for current entries and the other for deleted ones. Each value
' lives in a private field reached only through its property. Only the properties carry
' DataMember, so serialization reads and writes through them.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization


Namespace Services.SystemAdministration.BusinessObjects
    ''' <summary>
    ''' The explicit Name and Namespace fix the contract's wire identity. Renaming the VB class
    ''' leaves the serialized format unchanged, but editing either argument breaks peers that expect
    ''' the old qualified name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     DataContractAttribute(Name:="AvailableRole", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
   Public Class AvailableRole
        Inherits WICBusinessObject

        ''' <summary>
        ''' Both arrays start as Nothing and are independent of each other. Nothing in this class
        ''' stops the same unit from appearing in both.
        ''' </summary>
        Private AvailableRoleUnitDeletedListField() As AvailableRoleUnit
        Private AvailableRoleUnitListField() As AvailableRoleUnit
        Private IDField As Guid
        Private NameField As String

        ''' <summary>
        ''' DataContractSerializer builds instances without calling this constructor, so code added
        ''' here would not run for deserialized objects.
        ''' </summary>
        Public Sub New()
        End Sub

        <DataMemberAttribute()> _
        Public Property AvailableRoleUnitDeletedList() As AvailableRoleUnit()
            Get
                Return Me.AvailableRoleUnitDeletedListField
            End Get
            Set(ByVal value As AvailableRoleUnit())
                Me.AvailableRoleUnitDeletedListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property AvailableRoleUnitList() As AvailableRoleUnit()
            Get
                Return Me.AvailableRoleUnitListField
            End Get
            Set(ByVal value As AvailableRoleUnit())
                Me.AvailableRoleUnitListField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property ID() As Guid
            Get
                Return Me.IDField
            End Get
            Set(ByVal value As Guid)
                Me.IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set(ByVal value As String)
                Me.NameField = value
            End Set
        End Property

    End Class
End Namespace
