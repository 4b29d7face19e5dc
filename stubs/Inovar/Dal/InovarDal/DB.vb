' Stands in for the school-management suite's generated DB query helpers, one per data layer.
Imports SubSonic

Namespace InovarDal.DALIDENT
    ''' <summary>
    ''' Each DB class here offers only the two Select overloads, whereas a SubSonic-generated DB
    ''' class also has Insert, Update, Query and aggregate Select builders.
    ''' </summary>
    Public Class DB
        Public Shared Function [Select]() As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderIdentificacao"))
        End Function

        Public Shared Function [Select](ByVal ParamArray columns As String()) As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderIdentificacao"), columns)
        End Function
    End Class
End Namespace

Namespace InovarDal.DALPESSOAL
    Public Class DB
        Public Shared Function [Select]() As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderPessoal"))
        End Function

        Public Shared Function [Select](ByVal ParamArray columns As String()) As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderPessoal"), columns)
        End Function
    End Class
End Namespace

Namespace InovarDal.DALENSINOBASICO
    Public Class DB
        Public Shared Function [Select]() As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        End Function

        Public Shared Function [Select](ByVal ParamArray columns As String()) As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderEnsinoBasico"), columns)
        End Function
    End Class
End Namespace

Namespace InovarDal.DALEducacaoFormacaoAdultos
    Public Class DB
        Public Shared Function [Select]() As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderEFA"))
        End Function

        Public Shared Function [Select](ByVal ParamArray columns As String()) As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderEFA"), columns)
        End Function
    End Class
End Namespace

Namespace InovarProfissionalDAL.DAL
    Public Class DB
        Public Shared Function [Select]() As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderProfissional"))
        End Function

        Public Shared Function [Select](ByVal ParamArray columns As String()) As SqlQuery
            Return New SubSonic.Select(DataService.GetInstance("SubSonicProviderProfissional"), columns)
        End Function
    End Class
End Namespace
