' Stands in for the school-management suite's payroll services (InovarServices.Pessoal): the monthly
' salary records of its Pessoal database (the suite computes them; the stand-in reads them).
Imports InovarDal
Imports InovarDal.SubSonicHelper.ConnString
Imports InovarServices.DALDTOs

Namespace InovarServices.Pessoal

    Public Class FSEService

        Private Const SqlVencimentos As String =
            "SELECT p.Cf AS CF, p.Nome, CASE WHEN p.Docente = 'S' THEN 1 ELSE 0 END AS Docente, v.Pk_Vencimento AS IDVencimento, v.Rubrica, " &
            "v.NumeroFolha, v.ClassificacaoEcon, v.VencimentoBase AS VencBase, v.VencimentoBase AS VencimentoMes, v.Indice AS VencimentoBaseIndice, " &
            "v.TotalAbonos, v.TotalDescontos, v.TotalReceber, v.HorasSemanais, v.SubsidioDia, v.DiasUteis, v.TotalSubsidio AS Total " &
            "FROM Vencimento v JOIN Pessoal p ON v.Fk_Pessoal = p.Pk_Pessoal WHERE p.Deleted = 0 AND v.Mes = @p0 AND v.Ano = @p1"

        ''' <summary>
        ''' The month's salary records of the people with these NIFs under the heading: CF, Nome,
        ''' VencBase, TotalAbonos, NumeroFolha, ClassificacaoEcon, IDVencimento...
        ''' </summary>
        Public Function DaVencimentosInovarPessoal(ByVal nifs As IEnumerable(Of String), ByVal mes As Integer, ByVal ano As Integer, ByVal rubrica As Integer, ByVal soProcessados As Boolean) As DataTable
            Return Vencimentos(nifs, mes, ano, rubrica)
        End Function

        ''' <summary>
        ''' The same records keyed by NIF, with the figures the trainer cost maps take: VencimentoMes,
        ''' SubsidioDia, DiasUteis, Total (meal allowance), HorasSemanais, TotalAbonos, VencimentoBaseIndice, Docente.
        ''' </summary>
        Public Function DaVencimentosFormadoresInovarPessoal(ByVal nifs As IEnumerable(Of String), ByVal mes As Integer, ByVal ano As Integer, ByVal rubrica As Integer, ByVal soProcessados As Boolean) As DataTable
            Dim dt As DataTable = Vencimentos(nifs, mes, ano, rubrica)
            dt.Columns("CF").ColumnName = "NIF"
            Dim docente As New DataColumn("DocenteS", GetType(Boolean))
            dt.Columns.Add(docente)
            For Each r As DataRow In dt.Rows
                r(docente) = CInt(r("Docente")) <> 0
            Next
            dt.Columns.Remove("Docente")
            docente.ColumnName = "Docente"
            Return dt
        End Function

        ''' <summary>The social-security (CGA/SS) rate applied to the salary record.</summary>
        Public Function DaTaxaDescontoInovarPessoal(ByVal idVencimento As Integer) As Double
            Return New InovarDal.DALPESSOAL.Vencimento(idVencimento).TaxaDesconto
        End Function

        ''' <summary>The keys of the person's salary records of the month.</summary>
        Public Function DaPKVencimento(ByVal idEscola As Integer, ByVal idPessoal As Integer, ByVal ano As Integer, ByVal mes As Integer) As List(Of Integer)
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Pessoal, "SELECT Pk_Vencimento FROM Vencimento WHERE Fk_Pessoal = @p0 AND Ano = @p1 AND Mes = @p2 ORDER BY Pk_Vencimento", idPessoal, ano, mes)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
        End Function

        Private Function Vencimentos(ByVal nifs As IEnumerable(Of String), ByVal mes As Integer, ByVal ano As Integer, ByVal rubrica As Integer) As DataTable
            Dim sql As String = SqlVencimentos & " AND v.Rubrica = @p2 AND p.Cf IN " & BuildIN(InovarProfissionalDAL.DAL.FSEService.NumerosDe(nifs), "")
            Dim dt As DataTable = Tabela(SubsonicProviderHelpers.Pessoal, sql & " ORDER BY p.Cf, v.Pk_Vencimento", mes, ano, rubrica)
            ' SQLite types a computed column by its first row; as in SQL Server, Docente has its type with no rows too.
            If dt.Rows.Count = 0 Then dt.Columns("Docente").DataType = GetType(Integer)
            Return dt
        End Function

    End Class

    Public Class VencimentosService

        ''' <summary>
        ''' The allowances and deductions of the salary record idVencimento of the person, when it is
        ''' of the month and of the heading numPer; Nothing otherwise.
        ''' </summary>
        Public Function DaVencimentoFuncionario(ByVal idEscola As Integer, ByVal idPessoal As Integer, ByVal ano As Integer, ByVal mes As Integer, ByVal numPer As Integer,
                                                ByVal codigo As Integer, ByVal idProcessamento As Integer, ByVal soProcessados As Boolean, ByVal filtro As String,
                                                ByVal idVencimento As Integer, ByVal aplicacao As String, ByVal incluirAnulados As Boolean, ByVal tipo As Integer) As DTOVencimento
            Dim v As New InovarDal.DALPESSOAL.Vencimento(idVencimento)
            If v.IsNew OrElse v.Fk_Pessoal <> idPessoal OrElse v.Ano <> ano OrElse v.Mes <> mes OrElse v.Rubrica <> numPer Then Return Nothing
            Dim cs As String = SubsonicProviderHelpers.Pessoal
            Dim res As New DTOVencimento
            For Each r As DataRow In Tabela(cs, "SELECT Nome_Abono, Valor_Abono FROM VencimentoAbono WHERE Fk_Vencimento = @p0 ORDER BY Pk_VencimentoAbono", idVencimento).Rows
                res.Vencimentos_Abonos.Add(New DTOVencimentoAbono With {.Nome_Abono = CStr(r(0)), .Valor_Abono = InovarProfissionalDAL.DAL.FSEService.Num(r(1))})
            Next
            For Each r As DataRow In Tabela(cs, "SELECT Abreviatura_Desconto, Valor_Desconto FROM VencimentoDesconto WHERE Fk_Vencimento = @p0 ORDER BY Pk_VencimentoDesconto", idVencimento).Rows
                res.Vencimentos_Descontos.Add(New DTOVencimentoDesconto With {.Abreviatura_Desconto = CStr(r(0)), .Valor_Desconto = InovarProfissionalDAL.DAL.FSEService.Num(r(1))})
            Next
            Return res
        End Function

    End Class

End Namespace
