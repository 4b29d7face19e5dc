Imports SubSonic
Namespace DAL
''' <summary>
''' Typed list of Formando rows, filled by chaining Where and Load.
''' </summary>
<Serializable()> _
Public Class FormandoCollection
    Inherits ActiveList(Of Formando, FormandoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
