' Serializable link record that pairs a Role_ID and a Unit_ID with a BusinessServiceCd string. It
' is the element type of both unit arrays on AvailableRole.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.SystemAdministration.BusinessObjects
    <DataContractAttribute(Name:="AvailableRoleUnit", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class AvailableRoleUnit
        Inherits WICBusinessObject

        Private BusinessServiceCdField As String
        Private Role_IDField As Guid
        Private Unit_IDField As Guid

        ''' <summary>
        ''' Deserialization skips this constructor, so initial values set here would apply only to
        ''' instances created with New.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' With no Name or Order arguments, each DataMember is written under its property name in
        ''' ordinal order, so BusinessServiceCd precedes Role_ID and Unit_ID. Renaming a property
        ''' changes its element name.
        ''' </summary>
        <DataMemberAttribute()> _
        Public Property BusinessServiceCd() As String
            Get
                Return Me.BusinessServiceCdField
            End Get
            Set(ByVal value As String)
                Me.BusinessServiceCdField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Role_ID() As Guid
            Get
                Return Me.Role_IDField
            End Get
            Set(ByVal value As Guid)
                Me.Role_IDField = value
            End Set
        End Property

        <DataMemberAttribute()> _
        Public Property Unit_ID() As Guid
            Get
                Return Me.Unit_IDField
            End Get
            Set(ByVal value As Guid)
                Me.Unit_IDField = value
            End Set
        End Property
    End Class
End Namespace
