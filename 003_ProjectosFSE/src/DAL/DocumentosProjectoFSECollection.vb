Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of DocumentosProjectoFSE records, each carrying its file bytes in
''' Documento.
''' </summary>
<Serializable()> _
Public Class DocumentosProjectoFSECollection
    Inherits ActiveList(Of DocumentosProjectoFSE, DocumentosProjectoFSECollection)

    Public Sub New()
    End Sub

End Class
End Namespace
