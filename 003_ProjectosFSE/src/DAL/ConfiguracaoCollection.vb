Imports SubSonic
Namespace DAL
''' <summary>
''' Serializable typed list of Configuracao records, built on the SubSonic ActiveList base.
''' </summary>
<Serializable()> _
Public Class ConfiguracaoCollection
    Inherits ActiveList(Of Configuracao, ConfiguracaoCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
