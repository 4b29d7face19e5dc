Imports SubSonic
Namespace DAL
''' <summary>
''' Typed ActiveList of Fornecedor rows; its behaviour is all inherited.
''' </summary>
<Serializable()> _
Public Class FornecedorCollection
    Inherits ActiveList(Of Fornecedor, FornecedorCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
