Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DocumentoFormadorEventual records; it adds only an empty constructor.
''' </summary>
<Serializable()> _
Public Class DocumentoFormadorEventualCollection
    Inherits ActiveList(Of DocumentoFormadorEventual, DocumentoFormadorEventualCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
