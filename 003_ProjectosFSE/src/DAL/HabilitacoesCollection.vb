Imports SubSonic
Namespace DAL
''' <summary>
''' Typed ActiveList of Habilitacoes rows; its behaviour is all inherited.
''' </summary>
<Serializable()> _
Public Class HabilitacoesCollection
    Inherits ActiveList(Of Habilitacoes, HabilitacoesCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
