' Carries one stored image: its raw bytes, an image type code, a Guid ID and insert audit fields.
' The class never reads or checks the bytes, so among its fields only ImageTypeCd says anything
' about their format.
Option Strict Off
Option Explicit On

Imports System
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.SystemAdministration.BusinessObjects
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UIOutputImage", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Serv"& _ 
        "ices.SystemAdministration.BusinessObjects")>  _
    Public Class UIOutputImage
        Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject
        
        Private IDField As System.Guid
        
        Private ImageTypeCdField As String
        
        Private InsertDtField As Date
        
        ''' <summary>
        ''' Spelled InsertStfpId here but InsertStfpID in the other types. Member names are
        ''' case-sensitive on the wire, so the two do not map to each other.
        ''' </summary>
        Private InsertStfpIdField As System.Guid
        
        ''' <summary>
        ''' The serializer writes a byte array as base64 text, so the XML grows to about four thirds
        ''' of the byte count. For example, 300 bytes become 400 characters.
        ''' </summary>
        Private OutputImageField() As Byte
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImageTypeCd() As String
            Get
                Return Me.ImageTypeCdField
            End Get
            Set
                Me.ImageTypeCdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InsertStfpId() As System.Guid
            Get
                Return Me.InsertStfpIdField
            End Get
            Set
                Me.InsertStfpIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OutputImage() As Byte()
            Get
                ' Returns the stored array, not a copy, so writing into the returned bytes changes
                ' this image without going through the setter.
                Return Me.OutputImageField
            End Get
            Set
                Me.OutputImageField = value
            End Set
        End Property
    End Class
End Namespace
