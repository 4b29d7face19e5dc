Imports SubSonic
Namespace DAL
''' <summary>
''' Typed SubSonic ActiveList of DocumentosVencimentosFormador records; its only member is the empty
''' constructor below.
''' </summary>
<Serializable()> _
Public Class DocumentosVencimentosFormadorCollection
    Inherits ActiveList(Of DocumentosVencimentosFormador, DocumentosVencimentosFormadorCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
