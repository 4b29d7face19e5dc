Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic list of LigacaoNacionalidades records; declares only an empty constructor.
''' </summary>
<Serializable()> _
Public Class LigacaoNacionalidadesCollection
    Inherits ActiveList(Of LigacaoNacionalidades, LigacaoNacionalidadesCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
