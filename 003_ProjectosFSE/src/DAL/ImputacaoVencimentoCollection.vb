Imports SubSonic
Namespace DAL
''' <summary>
''' Strongly typed SubSonic list of ImputacaoVencimento records, adding no members.
''' </summary>
<Serializable()> _
Public Class ImputacaoVencimentoCollection
    Inherits ActiveList(Of ImputacaoVencimento, ImputacaoVencimentoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
