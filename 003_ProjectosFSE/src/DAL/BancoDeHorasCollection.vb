Imports SubSonic
Namespace DAL
''' <summary>
''' Serializable typed list of BancoDeHoras records, built on the SubSonic ActiveList base.
''' </summary>
<Serializable()> _
Public Class BancoDeHorasCollection
    Inherits ActiveList(Of BancoDeHoras, BancoDeHorasCollection)

    Public Sub New()
    End Sub

End Class
End Namespace
