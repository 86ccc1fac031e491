' Holds summary figures for a group of sessions as a serializable data contract: a first logon
' date, a last activity date, and counts of active sessions and unique users. All four are
' Nullable, so each can be Nothing to mean no value. The serializer then writes nil rather than a
' default date or zero. Each property is a direct pass-through to its private field.
Imports System.Runtime.Serialization
Imports TALMEBEX.Services

Namespace Services.SystemAdministration.BusinessObjects

    <DataContract(Name:="ActiveSessionHeader", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
     DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Partial Public Class ActiveSessionHeader
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' The fields are declared DateTime while the properties say Date; in VB these are the same
        ''' type, so get and set involve no conversion.
        ''' </summary>
        Private FirstLogonDateField As Nullable(Of DateTime)

        Private LastActivityDateField As Nullable(Of DateTime)

        ''' <summary>
        ''' Short caps each count at 32767, and a checked conversion of an Integer such as 40000
        ''' into this field throws OverflowException instead of wrapping.
        ''' </summary>
        Private TotalActiveSessionsField As Nullable(Of Short)

        Private TotalUniqueUsersField As Nullable(Of Short)

        <DataMember()> _
        Public Property FirstLogonDate() As Nullable(Of Date)
            Get
                Return Me.FirstLogonDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.FirstLogonDateField = value
            End Set
        End Property

        <DataMember()> _
        Public Property LastActivityDate() As Nullable(Of Date)
            Get
                Return Me.LastActivityDateField
            End Get
            Set(ByVal value As Nullable(Of Date))
                Me.LastActivityDateField = value
            End Set
        End Property

        <DataMember()> _
        Public Property TotalActiveSessions() As Nullable(Of Short)
            Get
                Return Me.TotalActiveSessionsField
            End Get
            Set(ByVal value As Nullable(Of Short))
                Me.TotalActiveSessionsField = value
            End Set
        End Property

        <DataMember()> _
        Public Property TotalUniqueUsers() As Nullable(Of Short)
            Get
                Return Me.TotalUniqueUsersField
            End Get
            Set(ByVal value As Nullable(Of Short))
                Me.TotalUniqueUsersField = value
            End Set
        End Property
    End Class


End Namespace
