' Carries a session row together with display data: the same session fields as ActiveSession, plus
' clinic and agency numbers, a name and a user ID. Every property is a direct get and set over a
' private field, so nothing here makes the object read-only; any caller can assign any member. Its
' DataContract name differs from ActiveSession, so the two serialize as separate contracts and are
' not interchangeable on the wire, even for the members they share. No Order is given, so members
' are written alphabetically.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="ActiveSessionReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DebuggerStepThrough()> _
    Partial Public Class ActiveSessionReadOnly
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        Private Cln_IDField As System.Guid

        ''' <summary>
        ''' The clinic number is an Integer beside a Short agency number, the same widths
        ''' UserClinics uses; an agency value above 32767 overflows when converted to Short.
        ''' </summary>
        Private FFClinicIDField As Integer

        Private FFLocalAgencyIDField As Short

        Private IDField As System.Guid

        Private InsertDtField As Date

        Private ModifyDtField As Date

        ''' <summary>
        ''' Name and UserID are strings with no checks on length or content, and Nothing is kept and
        ''' serialized as is.
        ''' </summary>
        Private NameField As String

        ''' <summary>
        ''' A Boolean cannot be absent, so an unset flag reads and serializes as False rather than
        ''' as no value.
        ''' </summary>
        Private PreventTimeoutInField As Boolean

        Private StatusField As String

        Private StfP_IDField As System.Guid

        Private UserIDField As String

        ''' <summary>
        ''' Cln_ID and FFClinicID are separate members that nothing here links, so filling one
        ''' leaves the other at its default until it is set too.
        ''' </summary>
        <DataMember()> _
        Public Property Cln_ID() As System.Guid
            Get
                Return Me.Cln_IDField
            End Get
            Set(ByVal value As System.Guid)
                Me.Cln_IDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property FFClinicID() As Integer
            Get
                Return Me.FFClinicIDField
            End Get
            Set(ByVal value As Integer)
                Me.FFClinicIDField = value
            End Set
        End Property

        <DataMember()> _
        Public Property FFLocalAgencyID() As Short
            Get
                Return Me.FFLocalAgencyIDField
            End Get
            Set(ByVal value As Short)
                Me.FFLocalAgencyIDField = value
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
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(ByVal value As Date)
                Me.ModifyDtField = value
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
