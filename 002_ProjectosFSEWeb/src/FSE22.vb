' Builds a yearly per-class expense report as a PDF and sends it to the user for download, run
' from a report button. A click opens a JOpsFSE21 dialog and hands it the private six-argument
' Print as a callback. That overload fills a DespesaPorTurma.Dados header from the class, the
' active project in session and the configuration, and asks GetData for the table rows. GetData
' loads the class's trainees, queries the document values linked to them for the chosen
' subrubrics, and returns one row per trainee with values summed by document start month.
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Reporting
Imports ProjectosFSE.DAL
Imports Relatorios.FSE

Public Class FSE22
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' The long report name is the tooltip text attached to btFSE18.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(btFSE18)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btFSE18.Text
        End Get
    End Property

    ''' <summary>
    ''' Raises the button's click so a programmatic print follows the same dialog path as a manual
    ''' click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.btFSE18.PerformClick()
    End Sub

    Private Sub btFSE18_Click(sender As Object, e As EventArgs) Handles btFSE18.Click
        Using j As New JOpsFSE21
            ' Overload resolution picks the Print whose signature fits the delegate that Populate
            ' expects, not the parameterless interface method above.
            j.Populate(False, AddressOf Print)
            ' The Using block disposes the dialog once ShowDialog returns.
            j.ShowDialog()
        End Using
    End Sub

    Private Sub Print(intIdSubrubrica As Integer, intIdTurma As Integer, intMes As Integer, lgEscalao As Boolean, lgIdade As Boolean, strObs As String)

        Dim tur As New Accao(intIdTurma)
        Dim p As Projecto = Web.SessionData.ProjectoActivo
        Dim conf = Domain.Factorys.ConfiguracoesFactory.Get
        Dim d As New DespesaPorTurma.Dados
        d.DadosTabela = GetData(tur, intIdSubrubrica)
        ' The day number and year frame the month name with "de", so day 5 gives "5 de ", then the
        ' month name, then " de " and the year.
        d.Data = String.Format("{0} de {1} de {2}",
                               Date.Now.Day,
                               UtilService.NomeDoMes(Date.Now.Month),
                               Date.Now.Year)
        ' The flags are inverted because the report takes hide settings while the dialog asks
        ' whether to show each column.
        d.EscondeEscalao = Not lgEscalao
        d.EscondeIdade = Not lgIdade
        d.ImagemCabecalho = Nothing
        d.Mes = UtilService.NomeDoMes(Date.Now.Month)

        ' A project starting in year Y and ending in Y+1 gives "Ano Letivo Y/Y+1 - " followed by
        ' the class designation.
        d.NomeEscola = String.Format("Ano Letivo {0}/{1} - {2}", p.DataInicio.Year, p.DataFim.Year, tur.DesignacaoTurma)
        ' The header image is decoded only from non-empty configured bytes, otherwise it stays
        ' Nothing as set above.
        If conf.ImgCabecalhoLandscape IsNot Nothing AndAlso conf.ImgCabecalhoLandscape.Length > 0 Then
            d.ImagemCabecalho = MilaLia.Core.Extensions.Images.ToImage(conf.ImgCabecalhoLandscape)
        End If
        ' When every subrubric is chosen, Titulo is left unset.
        If intIdSubrubrica <> JOpsFSE21._RubricaTodas Then
            d.Titulo = (New RubricaEstruturaCustos(intIdSubrubrica)).Designacao
        End If
        d.Observacoes = strObs
        d.ResponsavelFinanceiro = "O responsável financeiro"

        Dim rel As New DespesaPorTurmaAnual(d)
        ' The download name is built from the class designation.
        Me.SendFile(rel.ToPDF, String.Format("DespesasAnuais_{0}.pdf", tur.DesignacaoTurma), MilaLia.Core.Shared.DownloadContentType.Pdf)
    End Sub

    ''' <summary>
    ''' Returns an empty list when the class has no trainees or no matching documents.
    ''' </summary>
    Private Function GetData(turma As Accao, idRubrica As Integer) As List(Of SubDespesaPorTurma.Tabela)
        Dim fa = (New FormandoEmAccaoCollection).Where(FormandoEmAccao.Columns.Fk_Accao, turma.Pk_Accao).Load.GetList
        Dim frm As List(Of Integer) = (From k In fa Select k.Fk_Formando).ToList
        ' Stopping here avoids building an empty IN list in the WHERE clause below.
        If Not frm.Any Then
            Return New List(Of SubDespesaPorTurma.Tabela)
        End If
        Dim formandos As List(Of Domain.DAL.Formando) = Domain.Factorys.FormandoFactory.GetByIds(frm)

        ' The same filter is appended to every query, restricting documents to the active project
        ' and to this class's trainees.
        Dim addWhere = String.Format(" Where Fk_Projecto = {0} and 
Fk_Formando in ({1})", ProjectosFSE.Web.SessionData.ProjectoActivo.Pk_Projecto, frm.ToCsv)

        Dim values As New List(Of Valores)
        ' Each block joins Documento to one trainee-document table and runs when the id is one of
        ' its listed ids or the all-subrubrics marker, so choosing all runs every block and
        ' concatenates their rows.
        If (idRubrica).IsIn(1, 24, Web.JOpsFSE21._RubricaTodas) Then
            ' MONTH(DataInicio) is aliased Mes so ToTypedList can map each row onto Valores.
            Dim scm = DB.Select("Fk_Formando", "ValorDocumento", "MONTH(DataInicio) Mes").From(Documento.Schema).InnerJoin(DocumentoFormandoMaterialEstudo.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement & String.Format("{0};", addWhere)
            values.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, scm).ToTypedList(Of Valores))
        End If
        If (idRubrica).IsIn(2, 25, Web.JOpsFSE21._RubricaTodas) Then
            Dim scb = DB.Select("Fk_Formando", "ValorDocumento", "MONTH(DataInicio) Mes").From(Documento.Schema).InnerJoin(DocumentoFormandoBolsa.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement & String.Format("{0};", addWhere)
            values.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, scb).ToTypedList(Of Valores))
        End If
        If (idRubrica).IsIn(5, 26, Web.JOpsFSE21._RubricaTodas) Then
            Dim sca = DB.Select("Fk_Formando", "ValorDocumento", "MONTH(DataInicio) Mes").From(Documento.Schema).InnerJoin(DocumentoFormandoAlimentacao.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement & String.Format("{0};", addWhere)
            values.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sca).ToTypedList(Of Valores))
        End If
        If (idRubrica).IsIn(6, 27, Web.JOpsFSE21._RubricaTodas) Then
            Dim sct = DB.Select("Fk_Formando", "ValorDocumento", "MONTH(DataInicio) Mes").From(Documento.Schema).InnerJoin(DocumentoFormandoTransportes.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement & String.Format("{0};", addWhere)
            values.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sct).ToTypedList(Of Valores))
        End If
        If (idRubrica).IsIn(7, 28, Web.JOpsFSE21._RubricaTodas) Then
            Dim scaj = DB.Select("Fk_Formando", "ValorDocumento", "MONTH(DataInicio) Mes").From(Documento.Schema).InnerJoin(DocumentoFormandoAlojamento.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement & String.Format("{0};", addWhere)
            values.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, scaj).ToTypedList(Of Valores))
        End If
        If (idRubrica).IsIn(8, Web.JOpsFSE21._RubricaTodas) Then
            Dim sco = DB.Select("Fk_Formando", "ValorDocumento", "MONTH(DataInicio) Mes").From(Documento.Schema).InnerJoin(DocumentoFormandoOutro.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement & String.Format("{0};", addWhere)
            values.AddRange(MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sco).ToTypedList(Of Valores))
        End If

        If Not values.Any Then
            Return New List(Of SubDespesaPorTurma.Tabela)
        End If

        ' Rows from all queried document types are merged per trainee before summing.
        Dim grouped = values.GroupBy(Function(x) x.Fk_Formando)

        'valor mensal total da turma
        Dim tot As New List(Of SubDespesaPorTurma.Tabela)
        For Each grp In grouped
            ' f comes from the trainee records and fo from the class enrolment, both matched on
            ' the group's trainee id.
            Dim f As Domain.DAL.Formando = formandos.FirstOrDefault(Function(x) x.Id = grp.Key)
            Dim fo As FormandoEmAccao = fa.FirstOrDefault(Function(x) x.Fk_Formando = grp.Key)
            ' Each month field sums the values whose Mes equals that month number, so documents of
            ' 10 and 15 starting in month 3 give Marco = 25, while Total sums every row of the
            ' trainee.
            Dim tbl As New SubDespesaPorTurma.Tabela With {
            .Numero = 0,
            .NIF = f.NIF,
            .Nome = f.Nome,
            .NIB = f.NIB,
            .Escalao = fo.EscalaoASE,
            .Janeiro = grp.Where(Function(x) x.Mes = 1).Sum(Function(x) x.ValorDocumento),
            .Fevereiro = grp.Where(Function(x) x.Mes = 2).Sum(Function(x) x.ValorDocumento),
            .Marco = grp.Where(Function(x) x.Mes = 3).Sum(Function(x) x.ValorDocumento),
            .Abril = grp.Where(Function(x) x.Mes = 4).Sum(Function(x) x.ValorDocumento),
            .Maio = grp.Where(Function(x) x.Mes = 5).Sum(Function(x) x.ValorDocumento),
            .Junho = grp.Where(Function(x) x.Mes = 6).Sum(Function(x) x.ValorDocumento),
            .Julho = grp.Where(Function(x) x.Mes = 7).Sum(Function(x) x.ValorDocumento),
            .Setembro = grp.Where(Function(x) x.Mes = 9).Sum(Function(x) x.ValorDocumento),
            .Outubro = grp.Where(Function(x) x.Mes = 10).Sum(Function(x) x.ValorDocumento),
            .Novembro = grp.Where(Function(x) x.Mes = 11).Sum(Function(x) x.ValorDocumento),
            .Dezembro = grp.Where(Function(x) x.Mes = 12).Sum(Function(x) x.ValorDocumento),
            .Total = grp.Sum(Function(x) x.ValorDocumento)
        }
            ' Age is filled only when DataNascimento can be read as a date.
            If IsDate(f.DataNascimento) Then
                tbl.Idade = Utils.AgeOn15September(CDate(f.DataNascimento))
            End If
            tot.Add(tbl)
        Next
        Return tot
    End Function

    ''' <summary>
    ''' Holds one query row; the property names match the selected columns and the Mes alias so the
    ''' typed mapping can fill them.
    ''' </summary>
    Private Class Valores
        Public Property Fk_Formando As Integer
        Public Property ValorDocumento As Double
        Public Property Mes As Integer
    End Class

End Class
