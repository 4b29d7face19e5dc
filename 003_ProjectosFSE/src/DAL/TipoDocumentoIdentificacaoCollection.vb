Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of TipoDocumentoIdentificacao records, with no added members.
''' </summary>
<Serializable()> _
Public Class TipoDocumentoIdentificacaoCollection
    Inherits ActiveList(Of TipoDocumentoIdentificacao, TipoDocumentoIdentificacaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
