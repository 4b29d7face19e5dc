Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of RubricaEstruturaCustos records; the constructor leaves it empty.
''' </summary>
<Serializable()> _
Public Class RubricaEstruturaCustosCollection
    Inherits ActiveList(Of RubricaEstruturaCustos, RubricaEstruturaCustosCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
