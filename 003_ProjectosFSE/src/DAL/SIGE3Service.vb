' Queries meal data through the SIGE3 web service. SetUrl stores the endpoint that later calls
' hand to Sige3Connection, so it must run first.
Imports InovarDal
Imports InovarServices.Sige3ws36
Imports SubSonic

Namespace DAL
Public Class SIGE3Service
    Implements ISigeService

    Dim myURL As String
    Public Sub SetUrl(url As String) Implements ISigeService.SetUrl
        myURL = url
    End Sub

    Public Function VerificaTemSIGE3() As Boolean Implements ISigeService.VerificaTemSIGE3
        Try
            Dim sigeLigacao As New Sige3Connection()
            Dim wsCliente As SIGE3WebServiceSoapClient = sigeLigacao.OpenConnection(myURL)
            ' GetCodeVersion serves as a probe, and any exception is reported as False.
            wsCliente.GetCodeVersion()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DaRefeicoesAluno(IDAluno As Long, DataInicio As Date, DataFim As Date, senhasMarcadas As Boolean, wsr As SIGE3WebServiceSoapClient) As DataTable Implements ISigeService.DaRefeicoesAluno
        Dim wsCliente As SIGE3WebServiceSoapClient = New Sige3Connection().OpenConnection(myURL)
        ' Fetches through the passed-in client wsr, with the day after DataFim as the upper bound.
        Dim refeicoes As WSRefeicao() = wsr.GetRefeicoes(IDAluno, DataInicio, DataFim.AddDays(1))

        Dim dtAux = New DataTable
        dtAux.Columns.Add("IDAluno", GetType(Integer))
        dtAux.Columns.Add("Dia", GetType(DateTime))
        dtAux.Columns.Add("Preco", GetType(Double))
        dtAux.AcceptChanges()
        For Each r As WSRefeicao In refeicoes
            ' Meals with zero consumed are dropped only when senhasMarcadas is False, and price is
            ' always stored as 0.
            If (Not senhasMarcadas) And (r.Consumidas = 0) Then

            Else
                dtAux.Rows.Add(IDAluno, r.Data, 0)
            End If
        Next
        Return dtAux
    End Function

End Class

End Namespace
