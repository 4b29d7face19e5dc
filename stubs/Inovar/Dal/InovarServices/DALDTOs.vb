' Stands in for the school-management suite's InovarServices.DALDTOs: what its services hand back.
Namespace InovarServices.DALDTOs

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

    ''' <summary>
    ''' Kept in a module so that, where a file imports this namespace and the FSE application's own
    ''' DTO namespace, the unqualified name is the application's.
    ''' </summary>
    Public Module DTOsCaracterizacao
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
        End Class
    End Module

    Public Class DTOFSEAccoesFormadores
        Public Property Pk_Turma As Integer
        Public Property FK_Professor As Integer
        Public Property Nome_Professor As String
        Public Property HorasFCT_SetDez As Double
        Public Property HorasFCT_JanJul As Double
        Public Property HorasSala_SetDez As Double
        Public Property HorasSala_JanJul As Double
        Public Property TotalHoras_FCT As Double
        Public Property TotalHoras_Sala As Double
    End Class

    Public Class DTOVencimentoAbono
        Public Property Nome_Abono As String
        Public Property Valor_Abono As Double
    End Class

    Public Class DTOVencimentoDesconto
        Public Property Abreviatura_Desconto As String
        Public Property Valor_Desconto As Double
    End Class

    Public Class DTODisciplinasEFA
        Public Property Pk_Disciplina As Integer
        Public Property Disciplina As String
    End Class

    Public Class DTOAlunosMatricula
        Public Property Pk_Matricula As Integer
        Public Property idAluno As Integer
    End Class

End Namespace

Namespace InovarServices
    ''' <summary>The allowances and deductions of one salary record.</summary>
    Public Class DTOVencimento
        Public Property Vencimentos_Abonos As New List(Of DALDTOs.DTOVencimentoAbono)
        Public Property Vencimentos_Descontos As New List(Of DALDTOs.DTOVencimentoDesconto)
    End Class
End Namespace
