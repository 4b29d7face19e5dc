Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList holding ResumoMontantesRubrica records; all list behaviour comes from
''' the base class.
''' </summary>
<Serializable()> _
Public Class ResumoMontantesRubricaCollection
    Inherits ActiveList(Of ResumoMontantesRubrica, ResumoMontantesRubricaCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
