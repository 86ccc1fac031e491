' Pairs a clinic number with a local agency number as a two-member data contract, with no check
' that the two belong together.
Namespace Services.SystemAdministration.BusinessObjects
<DebuggerStepThrough(), _
 System.Runtime.Serialization.DataContractAttribute(Name:="OpenClinic", Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.SystemAdministration.BusinessObjects"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
Public Class OpenClinic
    Inherits TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

    Private FFClinicIDField As Integer
    ''' <summary>
    ''' A plain Short here, so assigning a Nullable(Of Short) that has no value, such as
    ''' LaptopDiffgram.FFLocalAgencyID, throws InvalidOperationException rather than storing 0.
    ''' </summary>
    Private FFLocalAgencyIDField As Short

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FFClinicID() As Integer
        Get
            Return Me.FFClinicIDField
        End Get
        Set(ByVal value As Integer)
            Me.FFClinicIDField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FFLocalAgencyID() As Short
        Get
            Return Me.FFLocalAgencyIDField
        End Get
        Set(ByVal value As Short)
            Me.FFLocalAgencyIDField = value
        End Set
    End Property

End Class
End Namespace
