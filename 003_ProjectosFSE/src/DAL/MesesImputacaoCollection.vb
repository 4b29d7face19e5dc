Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of MesesImputacao records that adds only an empty constructor.
''' </summary>
<Serializable()> _
Public Class MesesImputacaoCollection
    Inherits ActiveList(Of MesesImputacao, MesesImputacaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
