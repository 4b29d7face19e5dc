' Stands in for the school-management suite's WS.Servicos.ConstantesInovar: the numbers of its
' applications (the same as MilaLia's AppItem).
Namespace WS.Servicos
    Public Class ConstantesInovar
        Public Enum AplicacoesEnum
            FSE = 7
        End Enum
    End Class
End Namespace
