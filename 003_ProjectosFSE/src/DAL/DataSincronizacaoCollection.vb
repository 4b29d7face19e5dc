Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of DataSincronizacao records, with only an empty constructor.
''' </summary>
<Serializable()> _
Public Class DataSincronizacaoCollection
    Inherits ActiveList(Of DataSincronizacao, DataSincronizacaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
