Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of Medida records that adds only an empty constructor.
''' </summary>
<Serializable()> _
Public Class MedidaCollection
    Inherits ActiveList(Of Medida, MedidaCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
