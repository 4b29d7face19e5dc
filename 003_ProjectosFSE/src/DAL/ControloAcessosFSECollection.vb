Imports SubSonic
Namespace DAL
''' <summary>
''' Typed list of ControloAcessosFSE records, filled and saved through SubSonic's ActiveList base.
''' </summary>
<Serializable()> _
Public Class ControloAcessosFSECollection
    Inherits ActiveList(Of ControloAcessosFSE, ControloAcessosFSECollection)

    Public Sub New()
    End Sub

End Class
End Namespace
