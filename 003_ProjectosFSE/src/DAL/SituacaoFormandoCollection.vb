Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of SituacaoFormando records; the constructor leaves it empty.
''' </summary>
<Serializable()> _
Public Class SituacaoFormandoCollection
    Inherits ActiveList(Of SituacaoFormando, SituacaoFormandoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
