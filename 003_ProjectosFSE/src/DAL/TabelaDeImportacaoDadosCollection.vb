Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of TabelaDeImportacaoDados records; it adds no members of its own.
''' </summary>
<Serializable()> _
Public Class TabelaDeImportacaoDadosCollection
    Inherits ActiveList(Of TabelaDeImportacaoDados, TabelaDeImportacaoDadosCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
