' Contract for a service that returns a student's meal records between two dates as a DataTable.
Imports InovarServices
Namespace DAL
Public Interface ISigeService

    Function VerificaTemSIGE3() As Boolean
    Function DaRefeicoesAluno(ByVal IDAluno As Long, ByVal DataInicio As Date, ByVal DataFim As Date, ByVal senhasMarcadas As Boolean, ByVal ws As Sige3ws36.SIGE3WebServiceSoapClient) As DataTable
    Sub SetUrl(ByVal url As String)
End Interface
End Namespace
