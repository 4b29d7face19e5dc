Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList holding DocumentoFormandoTransportes records, marked serializable like
''' the records it holds.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoTransportesCollection
    Inherits ActiveList(Of DocumentoFormandoTransportes, DocumentoFormandoTransportesCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
