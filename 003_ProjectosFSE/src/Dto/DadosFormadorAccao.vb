Namespace Dto
''' <summary>
''' One trainer of an action with the classroom (Sala) and workplace (FCT) hours of each project
''' year and their totals.
''' </summary>
<Serializable()> _
Public Class DadosFormadorAccao

    Public Property idFormador As Integer
    Public Property nomeFormador As String
    Public Property horasSalaAno1 As Double
    Public Property horasFctAno1 As Double
    Public Property horasSalaAno2 As Double
    Public Property horasFctAno2 As Double
    Public Property horasSalaAno3 As Double
    Public Property horasFctAno3 As Double
    Public Property horasSalaAno4 As Double
    Public Property horasFctAno4 As Double
    Public Property horasSalaTotal As Double
    Public Property horasFctTotal As Double

    ''' <summary>
    ''' The years come in pairs (Sala, FCT) for years 1 to 3, then the two totals, and year 4 last.
    ''' </summary>
    Public Sub New(ByVal idFormador As Integer, ByVal nomeFormador As String,
                   ByVal horasSalaAno1 As Double, ByVal horasFctAno1 As Double,
                   ByVal horasSalaAno2 As Double, ByVal horasFctAno2 As Double,
                   ByVal horasSalaAno3 As Double, ByVal horasFctAno3 As Double,
                   ByVal horasSalaTotal As Double, ByVal horasFctTotal As Double,
                   ByVal horasSalaAno4 As Double, ByVal horasFctAno4 As Double)
        Me.idFormador = idFormador
        Me.nomeFormador = nomeFormador
        Me.horasSalaAno1 = horasSalaAno1
        Me.horasFctAno1 = horasFctAno1
        Me.horasSalaAno2 = horasSalaAno2
        Me.horasFctAno2 = horasFctAno2
        Me.horasSalaAno3 = horasSalaAno3
        Me.horasFctAno3 = horasFctAno3
        Me.horasSalaTotal = horasSalaTotal
        Me.horasFctTotal = horasFctTotal
        Me.horasSalaAno4 = horasSalaAno4
        Me.horasFctAno4 = horasFctAno4
    End Sub

End Class
End Namespace
