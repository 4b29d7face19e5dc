' Stands in for the school-management suite's InovarProfissionalDAL.DALDTOs: what its vocational-course
' services hand back.
Namespace InovarProfissionalDAL.DALDTOs

    ''' <summary>Hours and days of one trainee in one class, split Sep-Dec / Jan-Jul.</summary>
    Public Class DTOFSEAccoesFormandos
        Public Property FK_Aluno As Integer
        Public Property Situacao_Aluno As Integer
        Public Property HorasFCT_SetDez As Double
        Public Property HorasFCT_JanJul As Double
        Public Property DiasFCT_SetDez As Double
        Public Property DiasFCT_JanJul As Double
        Public Property HorasSala_SetDez As Double
        Public Property HorasSala_JanJul As Double
        Public Property DiasSala_SetDez As Double
        Public Property DiasSala_JanJul As Double
        Public Property Total_Dias As Double
        Public Property Total_Horas As Double
    End Class

    ''' <summary>Approved and given hours of one subject offer of a class.</summary>
    Public Class DTOFSEAccoesCaracterizacao
        Public Property FK_OfertaCurricular As Integer
        Public Property Valor_TP As String
        Public Property Aprovado_Normal As Double
        Public Property Aprovado_Desd As Double
        Public Property Profissional_Normal As Double
        Public Property Realizado_Normal As Double
        Public Property Realizado_Desd As Double
        Public Property SetDez_Normal As Double
        Public Property SetDez_Desd As Double
        Public Property JanJul_Normal As Double
        Public Property JanJul_Desd As Double
        Public Property LE_FormacaoGeral As Boolean
        Public Property LE_FormacaoTecnica As Boolean
    End Class

    ''' <summary>Room and placement (FCT) hours of one teacher in one class.</summary>
    Public Class DTOFSEAccoesFormadores
        Public Property FK_Professor As Integer
        Public Property Nome_Professor As String
        Public Property HorasFCT_SetDez As Double
        Public Property HorasFCT_JanJul As Double
        Public Property HorasSala_SetDez As Double
        Public Property HorasSala_JanJul As Double
        Public Property TotalHoras_FCT As Double
        Public Property TotalHoras_Sala As Double
    End Class

    Public Class DTODisciplinasTurma
        Public Property Pk_Disciplina As Integer
        Public Property Pk_OfertaCurricular As Integer
        Public Property NomeExtenso As String
    End Class

End Namespace
