' Carries one session record across a WCF data contract. It has seven properties, and each one is
' a plain get and set over its own private field, with no validation and no derived values. The
' DataContract name and namespace string fix the wire identity, so renaming the class, a property
' or the namespace breaks clients bound to the old contract. No DataMember sets an Order, so
' DataContractSerializer writes the members alphabetically, after any members of the inherited
' base type.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="ActiveSession", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class ActiveSession
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' This Guid is not nullable, so an instance whose Cln_ID was never assigned serializes the
        ''' type's default value instead of leaving the member out.
        ''' </summary>
        Private Cln_IDField As System.Guid

        Private IDField As System.Guid

        Private InsertDtField As Date

        Private ModifyDtField As Date

        ''' <summary>
        ''' This is a plain flag that nothing in this class acts on; it is only stored and
        ''' serialized, and an unset flag reads False.
        ''' </summary>
        Private PreventTimeoutInField As Boolean

        ''' <summary>
        ''' Status is free text with no check against a fixed set of values; Nothing is accepted and
        ''' passes through serialization unchanged.
        ''' </summary>
        Private StatusField As String

        Private StfP_IDField As System.Guid

        <DataMember()> _
        Public Property Cln_ID() As System.Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.Cln_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' ID and StfP_ID are independent Guids; setting one never touches the other or Cln_ID.
        ''' </summary>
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
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <DataMember()> _
        Public Property PreventTimeoutIn() As Boolean
            Get
                Return Me.PreventTimeoutInField
            End Get
            Set(ByVal value As Boolean)
                Me.PreventTimeoutInField = value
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
        Public Property StfP_ID() As System.Guid
            Get
                Return Me.StfP_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.StfP_IDField = value
            End Set
        End Property
    End Class


End Namespace
