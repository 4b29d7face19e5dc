Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of DocumentoFormandoOutro records with no members of its own.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoOutroCollection
    Inherits ActiveList(Of DocumentoFormandoOutro, DocumentoFormandoOutroCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
