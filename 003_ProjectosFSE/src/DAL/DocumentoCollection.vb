Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of Documento records, with only an empty constructor.
''' </summary>
<Serializable()> _
Public Class DocumentoCollection
    Inherits ActiveList(Of Documento, DocumentoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
