' Builds the physical-execution spreadsheet for a project and returns the .xlsx file as bytes.
' CriaDocXLSX gets a DataTable from GetExecucaoProfissional, turns its rows into lists of strings,
' and passes them to GenerateNewFile, which writes them into an embedded template.
' GetExecucaoProfissional asks FSEService for one table per action of the project. It overwrites
' the project and action columns in those tables and, for each trainee found among the financed
' enrolments, replaces the hours and days with the semester values chosen by idAno. Arredonda
' rounds those values, and the per-action tables are merged into one.
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Web
Imports System.IO
Imports ProjectosFSE.DAL
Imports InovarProfissionalDAL.DAL
Imports InovarProfissionalDAL.Shared
Imports InovarDal.DALIDENT
Imports InovarDal.DALMISI
Imports InovarDal.Enums

Public Class ExecucaoFisica

    ''' <summary>
    ''' When lAcoes is Nothing, the project's actions are loaded further down. If there are no
    ''' actions, the table has no rows, so the template is returned with no data written into it.
    ''' </summary>
    Public Shared Function CriaDocXLSX(ByVal idProj As Integer, ByVal idAno As Integer, ByVal ano As Integer, Optional ByVal lAcoes As List(Of Accao) = Nothing) As Byte()

        Dim dt As DataTable = GetExecucaoProfissional(idProj:=idProj, idAno:=idAno, ano:=ano, lAcoes:=lAcoes)

        Dim bArrayLoad As Byte() = EmbeddedResourceLoader.LoadEmbeddedBytes("Ficheiro-Execucao-fisica.xlsx")
        Dim ficheiroLoad As MemoryStream = New MemoryStream(bArrayLoad)

        Dim dados As New List(Of List(Of Object))
        For Each row As DataRow In dt.Rows
            Dim itemRow As New List(Of Object)
            For Each col As DataColumn In dt.Columns
                ' Null database values arrive as DBNull rather than Nothing, and DBNull.ToString
                ' gives an empty string, so such cells end up empty either way.
                If row.Item(col.ColumnName) Is Nothing Then
                    itemRow.Add("")
                Else
                    ' The order of the columns in dt decides the order of the columns in the
                    ' sheet. Every value is written as text.
                    itemRow.Add(row.Item(col.ColumnName).ToString())
                End If
            Next
            dados.Add(itemRow)
        Next

        Return GenerateNewFile(dados, ficheiroLoad)
    End Function

    ''' <summary>
    ''' Adiciona dados a um ficheiro
    ''' </summary>
    ''' <param name="lDados"></param>
    ''' <param name="template"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GenerateNewFile(lDados As List(Of List(Of Object)), template As Stream) As Byte()
        Using slDoc As SpreadsheetLight.SLDocument = New SpreadsheetLight.SLDocument(template)
            ' Writing starts at row 3, so rows 1 and 2 of the template are kept. Columns are
            ' 1-based: the fourth value of the second data row goes to row 4, column 4 (D4).
            Dim itCounter As Integer = 3

            For Each itemList As List(Of Object) In lDados
                Dim itemListCounter As Integer = 1

                For Each item As Object In itemList
                    slDoc.SetCellValue(itCounter, itemListCounter, item)
                    itemListCounter += 1
                Next
                itCounter += 1
            Next

            ' The document is saved into a fresh memory stream, and its bytes are the method's
            ' result.
            Using stream = New System.IO.MemoryStream
                slDoc.SaveAs(stream)
                Return stream.ToByteArray()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Obtém a Ficha de Ação Profissional
    ''' </summary>
    ''' <param name="idProj"></param>
    ''' <param name="idAno"></param>
    ''' <param name="lAcoes"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetExecucaoProfissional(idProj As Integer, idAno As Integer, ano As Integer, Optional lAcoes As List(Of Accao) = Nothing) As DataTable

        ' The project supplies the number and start/end years written into every row.
        Dim d As New Projecto(idProj)

        If lAcoes Is Nothing Then
            lAcoes = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, idProj).Load.GetList()
        End If

        ' Returning here keeps the merge loop below from running with no action and leaving the
        ' result as Nothing.
        If lAcoes.Count = 0 Then
            Return New DataTable()
        End If

        ' The query returns the financed enrolments (Financiado <> 0) for the given actions: one
        ' row per trainee and action, with hours and days for four semesters. The placeholder {0}
        ' receives the list of action ids.
        Dim sqlBase As String = "Select DISTINCT 
AbrangidoASE,
CodigoPostal,
Fk_Aluno,
Fk_EscalaoRendimento,
Fk_Habilitacoes,
Fk_Nacionalidade,
Fk_SituacaoEmprego,
Fk_SituacaoFormando,
Fk_TipoDocumentoIdentificacao,
Pk_FormandoFSE Id,
Nome,
NumeroDocumentoIdentificacao,
Residencia,
Sexo,
Email,
Telefone,
NIF,
NISS,
DataMatricula,
DataSituacao,
Value4Semanas,
HorasSala1Semestre,
HorasFCT1Semestre,
DiasSala1Semestre,
DiasFCT1Semestre,
HorasSala2Semestre,
HorasFCT2Semestre,
DiasSala2Semestre,
DiasFCT2Semestre,
HorasSala3Semestre,
HorasFCT3Semestre,
DiasSala3Semestre,
DiasFCT3Semestre,
HorasSala4Semestre,
HorasFCT4Semestre,
DiasSala4Semestre,
DiasFCT4Semestre,
ContribuicaoSegSocial,
Fk_Accao
From FormandoEmAccao
Join Formando on Fk_Formando = Pk_FormandoFSE
Where Fk_Accao In ({0})
And Financiado <> 0"

        ' The action keys are joined as comma-separated values into the IN clause, so an action
        ' list of 12 and 15 gives "In (12,15)".
        Dim sqlActual As String = String.Format(sqlBase, lAcoes.Select(Function(x) x.Pk_Accao).ToList.ToCsv())
        Dim dt As DataTable = SQL.Q(MilaLia.Core.Shared.BdItem.bdSgif, sqlActual)
        dt.UnNullify()

        ' The school and configuration are loaded once, outside the loop. Their minutes per
        ' period, summary option, code, print name and NIF are passed unchanged to every action's
        ' call.
        Dim esc As New Escola(1)
        Dim configuracao As New InovarProfissionalDAL.DAL.Configuracao(1)

        Dim localidade As T_Codigos_Postai = New T_Codigos_Postai(esc.Fk_CodigoPostal)
        ' The locality text is the postal code record's Codigo and CP3 joined by " - ".
        Dim strLocalidade As String = localidade.Codigo & " - " & localidade.CP3

        Dim dtExecucaoFisica As DataTable = Nothing

        ' Acções
        For Each acao As Accao In lAcoes

            ' Each action yields its own table, built from the action's class, year, start and end
            ' dates. The requested year is passed in as well.
            Dim dtExecucaoFisicaNova As DataTable = (New FSEService).PreencheInformacaoExcelDadosExecucaoFisica(acao.Fk_Turma,
                                                                       acao.Ano,
                                                                       ano,
                                                                       acao.Inicio,
                                                                       acao.Fim,
                                                                       configuracao.NumMinutosUmTempo,
                                                                       "", False, configuracao.SumariosPorHoraInicioFim,
                                                                       CStr(esc.CodigoEscola), True,
                                                                       esc.NomeImpressao,
                                                                       strLocalidade,
                                                                       CStr(esc.Nif))

            For Each itemExecucaoFisica As DataRow In dtExecucaoFisicaNova.Rows
                ' The process number is read before any column is overwritten, because it is the
                ' only link from a service row to the enrolment query.
                Dim numProcesso As String = MilaLia.Core.Extensions.Data.DataRows.Try(itemExecucaoFisica,
                                                                          "Número Processo Interno")


                ' Columns are overwritten by position: 0, 1, 2 and 5 to 8 take project and action
                ' values, while 3 and 4 keep what the service produced.
                itemExecucaoFisica(0) = d.Numero
                itemExecucaoFisica(1) = "1"
                ' The period label uses the third and fourth digits of the project's start and end
                ' years, joined by a slash. This assumes four-digit years.
                itemExecucaoFisica(2) = "Cursos Profissionais " & d.DataInicio.Year.ToString.Substring(2, 2) & "/" & d.DataFim.Year.ToString.Substring(2, 2)
                itemExecucaoFisica(5) = acao.NumeroCurso
                itemExecucaoFisica(6) = acao.Designacao
                itemExecucaoFisica(7) = acao.NumeroAccao
                itemExecucaoFisica(8) = acao.Designacao & " " & acao.DesignacaoTurma

                ' Rows without a process number keep the hours and days produced by the service.
                If Not String.IsNullOrWhiteSpace(numProcesso) Then
                    Dim alu As New IdentAluno(IdentAluno.Columns.NumeroProcesso, numProcesso)
                    ' The match uses both the student and the action, so each action reads
                    ' the student's own row for that action.
                    Dim formandos As DataRow() = dt.Select("Fk_Aluno = " & CStr(alu.Pk_IdentAluno) & " And Fk_Accao = " & CStr(acao.Pk_Accao))
                    ' A trainee who is not in dt (for example, not financed for this action) keeps
                    ' the service values.
                    If formandos.Length > 0 Then
                        Dim formando As DataRow = formandos.First()
                        ' An idAno of 1 or 3 reads the first-semester columns, and 2 or 4 reads
                        ' the second-semester columns. Any other idAno leaves the row's hours and
                        ' days untouched.
                        If IsIn(idAno, {1, 3}) Then
                            Dim horasSala1 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.HorasSala1Semestre))))
                            Dim horasPCT1 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.HorasFCT1Semestre))))
                            Dim diasSala1 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.DiasSala1Semestre))))
                            Dim diasPCT1 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.DiasFCT1Semestre))))
                            itemExecucaoFisica("Horas Sala") = horasSala1
                            itemExecucaoFisica("Horas PCT") = horasPCT1
                            itemExecucaoFisica("Dias Sala") = diasSala1
                            itemExecucaoFisica("Dias PCT") = diasPCT1
                            ' The presencial totals are sums of already rounded values, so room
                            ' hours of 10.3 (rounded to 10.5) and PCT hours of 4.7 (rounded to 5)
                            ' give a total of 15.5.
                            itemExecucaoFisica("Horas presencial") = horasSala1 + horasPCT1
                            itemExecucaoFisica("Dias Presencial") = diasSala1 + diasPCT1
                        ElseIf IsIn(idAno, {2, 4}) Then
                            Dim horasSala2 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.HorasSala2Semestre))))
                            Dim horasPCT2 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.HorasFCT2Semestre))))
                            Dim diasSala2 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.DiasSala2Semestre))))
                            Dim diasPCT2 As Double = Arredonda(value:=Utils.CDouble(CStr(formando.Item(FormandoEmAccao.Columns.DiasFCT2Semestre))))
                            itemExecucaoFisica("Horas Sala") = horasSala2
                            itemExecucaoFisica("Horas PCT") = horasPCT2
                            itemExecucaoFisica("Dias Sala") = diasSala2
                            itemExecucaoFisica("Dias PCT") = diasPCT2
                            itemExecucaoFisica("Horas presencial") = horasSala2 + horasPCT2
                            itemExecucaoFisica("Dias Presencial") = diasSala2 + diasPCT2
                        End If
                    End If
                End If
            Next
            ' The first action's table becomes the accumulator, and later tables are merged into
            ' it. With no actions, an empty table is returned earlier.
            If dtExecucaoFisica Is Nothing Then
                dtExecucaoFisica = dtExecucaoFisicaNova
            Else
                ' DataTable.Merge adds the new action's rows to the accumulator. If the tables
                ' define a primary key, rows with the same key are combined instead of added.
                dtExecucaoFisica.Merge(dtExecucaoFisicaNova)
            End If
        Next

        Return dtExecucaoFisica

    End Function

    ''' <summary>
    ''' Rounds up to the next half unit for non-negative values. 3 stays 3, 3.2 becomes 3.5, 3.5
    ''' stays 3.5 because the test is strictly greater than 0.5, and 3.51 becomes 4.
    ''' </summary>
    Private Shared Function Arredonda(value As Double) As Double
        Dim integer_part As Double = System.Math.Truncate(value)
        ' The fractional part decides the result: zero keeps the integer part, up to 0.5 adds a
        ' half, and above 0.5 goes to the next integer.
        Dim fractional_part As Double = value - integer_part

        Dim res As Double
        If fractional_part = 0 Then
            res = integer_part
        Else
            If fractional_part > 0.5 Then
                res = integer_part + 1
            Else
                res = integer_part + 0.5
            End If
        End If

        Return res
    End Function

End Class
