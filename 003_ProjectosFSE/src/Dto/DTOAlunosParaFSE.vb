' Holds one student's hour and day counts, split between Sala and FCT, for each of four school
' years, plus overall hour and day totals. The values are only stored and never calculated. The
' constructor takes its arguments grouped by kind: Sala hours for years 1 to 3, FCT hours for
' years 1 to 3, Sala days, then FCT days. After those come the two totals and then the four
' year-four values. This order differs from the order the properties are declared in.
Namespace Dto
Public Class DTOAlunosParaFSE

    Public Property Pk_Aluno() As Integer
    Public Property HorasSala1Ano As Double
    Public Property HorasFCT1Ano As Double
    Public Property DiasSala1Ano As Double
    Public Property DiasFCT1Ano As Double
    Public Property HorasSala2Ano As Double
    Public Property HorasFCT2Ano As Double
    Public Property DiasSala2Ano As Double
    Public Property DiasFCT2Ano As Double
    Public Property HorasSala3Ano As Double
    Public Property HorasFCT3Ano As Double
    Public Property DiasSala3Ano As Double
    Public Property DiasFCT3Ano As Double
    ''' <summary>
    ''' Both totals are stored exactly as passed in. Changing a per-year property later does not
    ''' update them.
    ''' </summary>
    Public Property TotalHoras As Double
    Public Property TotalDias As Double
    Public Property HorasSala4Ano As Double
    Public Property HorasFCT4Ano As Double
    Public Property DiasSala4Ano As Double
    Public Property DiasFCT4Ano As Double

    ''' <summary>
    ''' Every argument after the first is a Double, so a value passed in the wrong position still
    ''' compiles. For example, passing year-four Sala hours where totalHoras is expected would
    ''' silently swap the two values.
    ''' </summary>
    Public Sub New(ByVal idAluno As Integer, ByVal horasSalaAno1 As Double,
                   ByVal horasSalaAno2 As Double, ByVal horasSalaAno3 As Double,
                     ByVal horasFCTAno1 As Double, ByVal horasFCTAno2 As Double,
                   ByVal horasFCTAno3 As Double, ByVal diasSalaAno1 As Double,
                   ByVal diasSalaAno2 As Double, ByVal diasSalaAno3 As Double,
                     ByVal diasFCTAno1 As Double, ByVal diasFCTAno2 As Double,
                     ByVal diasFCTAno3 As Double, ByVal totalHoras As Double,
                   ByVal totalDias As Double, ByVal horasSalaAno4 As Double,
                   ByVal horasFCTAno4 As Double, ByVal diasSalaAno4 As Double,
                   ByVal diasFCTAno4 As Double)

        Me.Pk_Aluno = idAluno
        Me.HorasSala1Ano = horasSalaAno1
        Me.HorasFCT1Ano = horasFCTAno1
        Me.DiasSala1Ano = diasSalaAno1
        Me.DiasFCT1Ano = diasFCTAno1
        Me.HorasSala2Ano = horasSalaAno2
        Me.HorasFCT2Ano = horasFCTAno2
        Me.DiasSala2Ano = diasSalaAno2
        Me.DiasFCT2Ano = diasFCTAno2
        Me.HorasSala3Ano = horasSalaAno3
        Me.HorasFCT3Ano = horasFCTAno3
        Me.DiasSala3Ano = diasSalaAno3
        Me.DiasFCT3Ano = diasFCTAno3
        ' VB names are case-insensitive, so the parameter totalHoras hides the TotalHoras property
        ' here. Without Me, the line would assign the parameter to itself and leave the property
        ' at 0.
        Me.TotalHoras = totalHoras
        Me.TotalDias = totalDias
        Me.HorasSala4Ano = horasSalaAno4
        Me.HorasFCT4Ano = horasFCTAno4
        Me.DiasSala4Ano = diasSalaAno4
        Me.DiasFCT4Ano = diasFCTAno4

    End Sub

End Class
End Namespace
