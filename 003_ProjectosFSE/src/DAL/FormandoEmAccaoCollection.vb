Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of FormandoEmAccao records built on ActiveList.
''' </summary>
<Serializable()> _
Public Class FormandoEmAccaoCollection
    Inherits ActiveList(Of FormandoEmAccao, FormandoEmAccaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
