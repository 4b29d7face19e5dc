Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DataRefeicaoDocumento records; it adds only an empty constructor.
''' </summary>
<Serializable()> _
Public Class DataRefeicaoDocumentoCollection
    Inherits ActiveList(Of DataRefeicaoDocumento, DataRefeicaoDocumentoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
