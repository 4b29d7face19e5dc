Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList holding Nacionalidade records; all list behaviour comes from the base
''' class.
''' </summary>
<Serializable()> _
Public Class NacionalidadeCollection
    Inherits ActiveList(Of Nacionalidade, NacionalidadeCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
