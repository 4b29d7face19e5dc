Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DocumentoFormandoTransporteEspecie records; ActiveList supplies loading
''' and saving.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoTransporteEspecieCollection
    Inherits ActiveList(Of DocumentoFormandoTransporteEspecie, DocumentoFormandoTransporteEspecieCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
