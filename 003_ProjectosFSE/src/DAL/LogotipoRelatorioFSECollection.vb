Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of LogotipoRelatorioFSE records with only an empty constructor.
''' </summary>
<Serializable()> _
Public Class LogotipoRelatorioFSECollection
    Inherits ActiveList(Of LogotipoRelatorioFSE, LogotipoRelatorioFSECollection)

    Public Sub New()
    End Sub

End Class
End Namespace
