Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of Formador records, adding only a public parameterless constructor.
''' </summary>
<Serializable()> _
Public Class FormadorCollection
    Inherits ActiveList(Of Formador, FormadorCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
