Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of DocumentoFormandoBolsa records; it adds nothing beyond the base.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoBolsaCollection
    Inherits ActiveList(Of DocumentoFormandoBolsa, DocumentoFormandoBolsaCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
