Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of DocumentoFormandoMaterialEstudo records, adding no members beyond
''' the base list.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoMaterialEstudoCollection
    Inherits ActiveList(Of DocumentoFormandoMaterialEstudo, DocumentoFormandoMaterialEstudoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
