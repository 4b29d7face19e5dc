' A report button control: clicking it opens a JOpsFSE21 dialog, which calls back the private
' Print with the chosen sub-rubric, class, month, display options and notes. Print builds the
' DespesaPorTurma report data from the active project and its configuration, then renders it to
' PDF and sends it as a download. GetData supplies the table: it loads the class's trainees, runs
' one document query per expense category that the rubric id selects, and totals the amounts per
' trainee.
Imports ProjectosFSE.Domain.Factorys
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Reporting
Imports ServiceStack.Text

Public Class FSE21
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The report's long name is the button's tooltip text, and its short name is the
            ' button caption.
            Return ToolTip1.GetToolTip(btFSE18)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btFSE18.Text
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' External callers go through the same click handler, so they also see the options dialog.
        btFSE18.PerformClick()
    End Sub

    Private Sub btFSE18_Click(sender As Object, e As EventArgs) Handles btFSE18.Click
        ' The Using block disposes the dialog once the modal ShowDialog returns; the dialog
        ' receives the private Print overload as its callback.
        Using x As New JOpsFSE21
            x.Populate(True, AddressOf Print)
            x.ShowDialog()
        End Using
    End Sub

    Private Sub Print(idSubrubrica As Integer, idTurma As Integer, mes As Integer,
                      escalao As Boolean, idade As Boolean, obs As String)

        Dim turma As New DAL.Accao(idTurma)
        Dim projecto = SessionData.ProjectoActivo
        Dim confiProjeto = ConfiguracoesFactory.Get
        ' The school year is taken to start in September: with a project starting in year Y, month
        ' 10 maps to Y and month 3 maps to Y+1.
        Dim ano = If(mes >= 9, projecto.DataInicio.Year, projecto.DataInicio.Year + 1)
        Dim data As New Relatorios.FSE.DespesaPorTurma.Dados

        data.DadosTabela = GetData(mes, ano, turma, idSubrubrica)
        data.Data = $"{Date.Now.Day} de {Date.Now.Month.NomeDoMes} de {Date.Now.Year}"
        data.EscondeEscalao = Not escalao
        data.EscondeIdade = Not idade
        ' The header image is cleared first and set only when the configuration holds non-empty
        ' image bytes.
        data.ImagemCabecalho = Nothing
        data.Mes = mes.NomeDoMes
        data.NomeEscola = $"Ano Letivo {projecto.DataInicio.Year}/{projecto.DataFim.Year} - {turma.DesignacaoTurma}"

        If confiProjeto.ImgCabecalho IsNot Nothing AndAlso confiProjeto.ImgCabecalho.Length > 0 Then
            data.ImagemCabecalho = confiProjeto.ImgCabecalho.ToImage
        End If

        ' A title is set only for a specific sub-rubric; when all rubrics are chosen, Titulo keeps
        ' its default.
        If idSubrubrica <> JOpsFSE21._RubricaTodas Then
            Dim rubricaEstrutura As New DAL.RubricaEstruturaCustos(idSubrubrica)
            data.Titulo = rubricaEstrutura.Designacao
        End If

        data.Observacoes = obs
        data.ResponsavelFinanceiro = "O responsável financeiro"

        Dim relatorio = New Relatorios.FSE.DespesaPorTurma(data)
        SendFile(relatorio.ToPDF, $"DespesasMensais_{turma.DesignacaoTurma}.pdf", MilaLia.Core.Shared.DownloadContentType.PDF)
    End Sub

    ''' <summary>
    ''' Returns an empty list when the class has no trainees or when no matching documents exist.
    ''' </summary>
    Private Function GetData(mes As Integer, Ano As Integer, turma As DAL.Accao, idRubrica As Integer) As List(Of Relatorios.FSE.SubDespesaPorTurma.Tabela)
        Dim formandos = New DAL.FormandoEmAccaoCollection().Where(DAL.FormandoEmAccao.Columns.Fk_Accao, turma.Pk_Accao).Load().GetList
        ' DataInicio is matched as text by suffix, so two patterns cover both separators: month 3
        ' and year Y give "03-Y" and "03/Y".
        Dim dia As String = $"{mes.ToString.PadLeft(2, "0"c)}-{Ano.ToString}"
        Dim diaSimples As String = $"{mes.ToString.PadLeft(2, "0"c)}/{Ano.ToString}"
        Dim idsFormandos = formandos.Select(Function(x) x.Fk_Formando).ToList
        If Not idsFormandos.Any Then Return New List(Of Relatorios.FSE.SubDespesaPorTurma.Tabela)
        Dim formandosC = FormandoFactory.GetByIds(idsFormandos)


        ' This WHERE clause is shared by every category query below, with the project id, trainee
        ' ids and month patterns inserted directly into the SQL text.
        Dim strJoin = $" Where Fk_Projecto = {SessionData.ProjectoActivo.Pk_Projecto} and 
Fk_Formando in ({idsFormandos.ToCsv}) And (DataInicio like '%{dia}' or DataInicio like '%{diaSimples}')"

        Dim lista = New List(Of Valores)

        ' Each block runs when the rubric id is one of that category's ids or the "all" constant;
        ' results are appended to one list, so with "all" a trainee's rows from every category are
        ' later summed together.
        If idRubrica.IsIn({1, 24, JOpsFSE21._RubricaTodas}) Then
            Dim q1 = DAL.DB.Select({"Fk_Formando", "ValorDocumento"}).From(DAL.Documento.Schema).
                InnerJoin(DAL.DocumentoFormandoMaterialEstudo.Fk_DocumentoColumn, DAL.Documento.Pk_DocumentoColumn).
                BuildSqlStatement
            ' The built SELECT with its join is completed by appending the shared filter and a
            ' terminating semicolon.
            q1 = $"{q1}{strJoin};"
            lista.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.PowerPlanet, q1).ToTypedList(Of Valores))
            'RETIRA VALOR DE MATERIAL DE ESTUDO
        End If

        If idRubrica.IsIn({2, 25, JOpsFSE21._RubricaTodas}) Then
            Dim q2 = DAL.DB.Select({"Fk_Formando", "ValorDocumento"}).From(DAL.Documento.Schema).
                InnerJoin(DAL.DocumentoFormandoBolsa.Fk_DocumentoColumn, DAL.Documento.Pk_DocumentoColumn).
                BuildSqlStatement
            q2 = $"{q2}{strJoin};"
            lista.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.PowerPlanet, q2).ToTypedList(Of Valores))
            'RETIRA VALOR DE BOLSA
        End If

        If idRubrica.IsIn({5, 26, JOpsFSE21._RubricaTodas}) Then
            Dim q3 = DAL.DB.Select({"Fk_Formando", "ValorDocumento"}).From(DAL.Documento.Schema).
                InnerJoin(DAL.DocumentoFormandoAlimentacao.Fk_DocumentoColumn, DAL.Documento.Pk_DocumentoColumn).
                BuildSqlStatement
            q3 = $"{q3}{strJoin};"
            lista.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.PowerPlanet, q3).ToTypedList(Of Valores))
            'RETIRA VALOR DE ALIMENTACAO
        End If

        If idRubrica.IsIn({6, 27, JOpsFSE21._RubricaTodas}) Then
            Dim q4 = DAL.DB.Select({"Fk_Formando", "ValorDocumento"}).From(DAL.Documento.Schema).
                InnerJoin(DAL.DocumentoFormandoTransportes.Fk_DocumentoColumn, DAL.Documento.Pk_DocumentoColumn).
                BuildSqlStatement
            q4 = $"{q4}{strJoin};"
            lista.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.PowerPlanet, q4).ToTypedList(Of Valores))
            'RETIRA VALOR DE VALOR TRANSPORTE
        End If

        If idRubrica.IsIn({7, 28, JOpsFSE21._RubricaTodas}) Then
            Dim q5 = DAL.DB.Select({"Fk_Formando", "ValorDocumento"}).From(DAL.Documento.Schema).
                InnerJoin(DAL.DocumentoFormandoAlojamento.Fk_DocumentoColumn, DAL.Documento.Pk_DocumentoColumn).
                BuildSqlStatement
            q5 = $"{q5}{strJoin};"
            lista.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.PowerPlanet, q5).ToTypedList(Of Valores))
            'RETIRA VALORES DE ALOJAMENTO
        End If

        ' Unlike the other categories, this one is selected by a single rubric id or by "all".
        If idRubrica.IsIn({8, JOpsFSE21._RubricaTodas}) Then
            Dim q6 = DAL.DB.Select({"Fk_Formando", "ValorDocumento"}).From(DAL.Documento.Schema).
                InnerJoin(DAL.DocumentoFormandoOutro.Fk_DocumentoColumn, DAL.Documento.Pk_DocumentoColumn).
                BuildSqlStatement
            q6 = $"{q6}{strJoin};"
            lista.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.PowerPlanet, q6).ToTypedList(Of Valores))
            'RETIRA VALOR DE OUTRAS DESPESAS
        End If

        If Not lista.Any Then Return New List(Of Relatorios.FSE.SubDespesaPorTurma.Tabela)
        ' Grouping by trainee turns many document rows into one report row per trainee.
        Dim listaDada = lista.GroupBy(Function(x) x.Fk_Formando)
        Dim l = New List(Of Relatorios.FSE.SubDespesaPorTurma.Tabela)

        For Each grup In listaDada
            ' Personal details come from the factory result, and the school support bracket comes
            ' from the class enrolment row with the same trainee id.
            Dim formando = formandosC.FirstOrDefault(Function(x) x.Id = grup.Key)
            Dim faf = formandos.FirstOrDefault(Function(x) x.Fk_Formando = grup.Key)
            Dim n = New Relatorios.FSE.SubDespesaPorTurma.Tabela() With {
                .Numero = 0,
                .NIF = formando.NIF,
                .Nome = formando.Nome,
                .NIB = formando.NIB,
                .Escalao = faf.EscalaoASE,
                .Mes = mes.NomeDoMes,
                .Total = grup.Sum(Function(x) x.ValorDocumento)
            }

            ' Age is filled only when the birth date parses as a date; otherwise Idade keeps its
            ' default.
            If IsDate(formando.DataNascimento) Then
                n.Idade = Utils.AgeOn15September(formando.DataNascimento)
            End If

            l.Add(n)
        Next

        Return l
    End Function

    ''' <summary>
    ''' Row shape that the query results are mapped into; the property names match the two selected
    ''' columns.
    ''' </summary>
    Private Class Valores
        Public Property Fk_Formando As Integer
        Public Property ValorDocumento As Double
    End Class
End Class
