' Pairs a project document's id with its description as two auto-properties, with no constructor.
Namespace Dto
Public Class DocumentoProjectoView

    Public Property idDocumento As Integer
    Public Property descricao As String
End Class
End Namespace
