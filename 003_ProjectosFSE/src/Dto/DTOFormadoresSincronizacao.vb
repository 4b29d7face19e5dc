' Carries the hours of one Fk_Professor for one Fk_Turma, split between FCT and Sala and between a
' JanJul and a SetDez period, together with a name and a total for each kind of hour. Every value
' is stored as supplied by the constructor. None is derived from another, so the totals can
' disagree with the per-period figures. The constructor's parameter order differs from the field
' order: the name comes second, between the two ids.
Namespace Dto
Public Class DTOFormadoresSincronizacao

    ''' <summary>
    ''' These two ids together say which pairing the row describes. Nothing here checks that they
    ''' exist or that the pairing is unique.
    ''' </summary>
    Private _Fk_Professor As Integer
    Private _Fk_Turma As Integer
    ''' <summary>
    ''' Each kind of hour has exactly two period fields, JanJul and SetDez.
    ''' </summary>
    Private _HorasFCT_JanJul As Double
    Private _HorasFCT_SetDez As Double
    Private _HorasSala_JanJul As Double
    Private _HorasSala_SetDez As Double
    Private _NomeFormador As String
    ''' <summary>
    ''' The totals are not computed from the period fields. For example, FCT JanJul 20 and SetDez 15
    ''' give a TotalHoras_FCT of 35 only if the caller passes 35.
    ''' </summary>
    Private _TotalHoras_FCT As Double
    Private _TotalHoras_Sala As Double

    Public Property Fk_Professor As Integer
        Get
            Return _Fk_Professor
        End Get
        Set(value As Integer)
            _Fk_Professor = value
        End Set
    End Property
    Public Property Fk_Turma As Integer
        Get
            Return _Fk_Turma
        End Get
        Set(value As Integer)
            _Fk_Turma = value
        End Set
    End Property
    Public Property HorasFCT_JanJul As Double
        Get
            Return _HorasFCT_JanJul
        End Get
        Set(value As Double)
            _HorasFCT_JanJul = value
        End Set
    End Property
    Public Property HorasFCT_SetDez As Double
        Get
            Return _HorasFCT_SetDez
        End Get
        Set(value As Double)
            _HorasFCT_SetDez = value
        End Set
    End Property
    Public Property HorasSala_JanJul As Double
        Get
            Return _HorasSala_JanJul
        End Get
        Set(value As Double)
            _HorasSala_JanJul = value
        End Set
    End Property
    Public Property HorasSala_SetDez As Double
        Get
            Return _HorasSala_SetDez
        End Get
        Set(value As Double)
            _HorasSala_SetDez = value
        End Set
    End Property
    ''' <summary>
    ''' No check is made on the name, so it holds whatever string the caller passes, including
    ''' Nothing.
    ''' </summary>
    Public Property NomeFormador As String
        Get
            Return _NomeFormador
        End Get
        Set(value As String)
            _NomeFormador = value
        End Set
    End Property
    Public Property TotalHoras_FCT As Double
        Get
            Return _TotalHoras_FCT
        End Get
        Set(value As Double)
            _TotalHoras_FCT = value
        End Set
    End Property
    Public Property TotalHoras_Sala As Double
        Get
            Return _TotalHoras_Sala
        End Get
        Set(value As Double)
            _TotalHoras_Sala = value
        End Set
    End Property

    ''' <summary>
    ''' Among the hour parameters, both FCT values come before both Sala values, and the FCT total
    ''' comes before the Sala total. All six are Doubles, so a swapped pair is not caught at compile
    ''' time.
    ''' </summary>
    Public Sub New(ByVal idProfessor As Integer, ByVal nomeProfessor As String,
                   ByVal idTurma As Integer,
                   ByVal horasFCTJanJul As Double, ByVal horasFCTSetDez As Double,
                   ByVal horasSalaJanJul As Double, ByVal horasSalaSetDez As Double,
                   ByVal totalFCT As Double, ByVal totalSala As Double)

        Me._Fk_Professor = idProfessor
        Me._Fk_Turma = idTurma
        Me._HorasFCT_JanJul = horasFCTJanJul
        Me._HorasFCT_SetDez = horasFCTSetDez
        Me._HorasSala_JanJul = horasSalaJanJul
        Me._HorasSala_SetDez = horasSalaSetDez
        Me._NomeFormador = nomeProfessor
        Me._TotalHoras_FCT = totalFCT
        Me._TotalHoras_Sala = totalSala

    End Sub


End Class
End Namespace
