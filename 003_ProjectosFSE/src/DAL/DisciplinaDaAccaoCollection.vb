Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DisciplinaDaAccao records, with only an empty constructor.
''' </summary>
<Serializable()> _
Public Class DisciplinaDaAccaoCollection
    Inherits ActiveList(Of DisciplinaDaAccao, DisciplinaDaAccaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
