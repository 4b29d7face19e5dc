Namespace Dto
''' <summary>
''' One trainee of an action with the classroom (Sala) and workplace (FCT) hours and days of each
''' project year, the totals, the trainee's situation and the enrolment situation.
''' </summary>
<Serializable()> _
Public Class DadosFormandoAccao

    Public Property idFormando As Integer
    Public Property Situacao As String
    Public Property NomeFormando As String
    Public Property NumeroProcesso As Integer
    Public Property ID_SitucaoMatricula As Integer
    Public Property HorasSalaAno1 As Double
    Public Property HorasFctAno1 As Double
    Public Property DiasSalaAno1 As Double
    Public Property DiasFctAno1 As Double
    Public Property HorasSalaAno2 As Double
    Public Property HorasFctAno2 As Double
    Public Property DiasSalaAno2 As Double
    Public Property DiasFctAno2 As Double
    Public Property HorasSalaAno3 As Double
    Public Property HorasFctAno3 As Double
    Public Property DiasSalaAno3 As Double
    Public Property DiasFctAno3 As Double
    Public Property HorasSalaAno4 As Double
    Public Property HorasFctAno4 As Double
    Public Property DiasSalaAno4 As Double
    Public Property DiasFctAno4 As Double
    Public Property HorasTotal As Double
    Public Property DiasTotal As Double

    ''' <summary>
    ''' Years 1 to 3 come as hours Sala, hours FCT, days Sala, days FCT each, then the totals, the
    ''' process number and the enrolment situation, and year 4 last.
    ''' </summary>
    Public Sub New(ByVal idFormando As Integer, ByVal situacao As String, ByVal nomeFormando As String,
                   ByVal horasSalaAno1 As Double, ByVal horasFctAno1 As Double, ByVal diasSalaAno1 As Double, ByVal diasFctAno1 As Double,
                   ByVal horasSalaAno2 As Double, ByVal horasFctAno2 As Double, ByVal diasSalaAno2 As Double, ByVal diasFctAno2 As Double,
                   ByVal horasSalaAno3 As Double, ByVal horasFctAno3 As Double, ByVal diasSalaAno3 As Double, ByVal diasFctAno3 As Double,
                   ByVal horasTotal As Double, ByVal diasTotal As Double, ByVal numeroProcesso As Integer, ByVal idSituacaoMatricula As Integer,
                   ByVal horasSalaAno4 As Double, ByVal horasFctAno4 As Double, ByVal diasSalaAno4 As Double, ByVal diasFctAno4 As Double)
        Me.idFormando = idFormando
        Me.Situacao = situacao
        Me.NomeFormando = nomeFormando
        Me.HorasSalaAno1 = horasSalaAno1
        Me.HorasFctAno1 = horasFctAno1
        Me.DiasSalaAno1 = diasSalaAno1
        Me.DiasFctAno1 = diasFctAno1
        Me.HorasSalaAno2 = horasSalaAno2
        Me.HorasFctAno2 = horasFctAno2
        Me.DiasSalaAno2 = diasSalaAno2
        Me.DiasFctAno2 = diasFctAno2
        Me.HorasSalaAno3 = horasSalaAno3
        Me.HorasFctAno3 = horasFctAno3
        Me.DiasSalaAno3 = diasSalaAno3
        Me.DiasFctAno3 = diasFctAno3
        Me.HorasTotal = horasTotal
        Me.DiasTotal = diasTotal
        Me.NumeroProcesso = numeroProcesso
        Me.ID_SitucaoMatricula = idSituacaoMatricula
        Me.HorasSalaAno4 = horasSalaAno4
        Me.HorasFctAno4 = horasFctAno4
        Me.DiasSalaAno4 = diasSalaAno4
        Me.DiasFctAno4 = diasFctAno4
    End Sub

End Class
End Namespace
