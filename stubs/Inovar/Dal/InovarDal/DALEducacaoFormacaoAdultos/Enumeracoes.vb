' Stands in for the school-management suite's adult-education enumerations (TipoFormador, Financiamento,
' SituacoesFormando). Only the members the callers use; their values are the FSE keys the callers store
' (trainer type, Vinculo, SituacaoFormando).
Namespace InovarDal.DALEducacaoFormacaoAdultos
    Public Enum TipoFormador
        Pedagógico = 1
    End Enum

    Public Enum Financiamento
        SemFinanciamento = 1
    End Enum

    Public Enum SituacoesFormando
        Inscrito = 2
    End Enum
End Namespace
