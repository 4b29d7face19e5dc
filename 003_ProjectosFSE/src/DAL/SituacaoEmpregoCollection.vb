Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of SituacaoEmprego records; the constructor leaves it empty.
''' </summary>
<Serializable()> _
Public Class SituacaoEmpregoCollection
    Inherits ActiveList(Of SituacaoEmprego, SituacaoEmpregoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
