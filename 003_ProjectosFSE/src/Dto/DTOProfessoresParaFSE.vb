' Holds one teacher's Sala and FCT hours for each of four years, plus the two totals, all as
' auto-properties set only through the constructor. The totals are taken as given, not summed from
' the yearly figures. The year-four values are passed last, after the totals.
Namespace Dto
Public Class DTOProfessoresParaFSE

    Public Property Pk_Professor() As Integer
    Public Property HorasSala1Ano As Double
    Public Property HorasSala2Ano As Double
    Public Property HorasSala3Ano As Double
    Public Property HorasSala4Ano As Double
    Public Property HorasFCT1Ano As Double
    Public Property HorasFCT2Ano As Double
    Public Property HorasFCT3Ano As Double
    Public Property HorasFCT4Ano As Double
    Public Property HorasSalaTotal As Double
    Public Property HorasFCTTotal As Double

    ''' <summary>
    ''' Because VB is case-insensitive, horasSalaTotal and horasFCTTotal hide the properties of the
    ''' same names. Me is needed to reach the properties, or the totals stay 0.
    ''' </summary>
    Public Sub New(ByVal idProfessor As Integer, ByVal horasSalaAno1 As Double,
                   ByVal horasSalaAno2 As Double, ByVal horasSalaAno3 As Double,
                   ByVal horasFCTAno1 As Double, ByVal horasFCTAno2 As Double,
                   ByVal horasFCTAno3 As Double, ByVal horasSalaTotal As Double,
                   ByVal horasFCTTotal As Double, ByVal horasSalaAno4 As Double,
                   ByVal horasFCTAno4 As Double)

        Me.Pk_Professor = idProfessor
        Me.HorasSala1Ano = horasSalaAno1
        Me.HorasSala2Ano = horasSalaAno2
        Me.HorasSala3Ano = horasSalaAno3
        Me.HorasFCT1Ano = horasFCTAno1
        Me.HorasFCT2Ano = horasFCTAno2
        Me.HorasFCT3Ano = horasFCTAno3
        Me.HorasSalaTotal = horasSalaTotal
        Me.HorasFCTTotal = horasFCTTotal
        Me.HorasSala4Ano = horasSalaAno4
        Me.HorasFCT4Ano = horasFCTAno4

    End Sub
End Class
End Namespace
