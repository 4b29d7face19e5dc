' Builds an Excel summary of the active project's trainers, with one row per trainer and monthly
' hour figures from September to June of a chosen school year. Clicking the button checks the user
' type and class selection, then opens a school-year picker. Its PassaSeleccao event hands the
' year to GeraDadosExcel, which loads the trainers and the monthly figures and builds a DataTable.
' CriaDoc then writes that table to a temporary file and opens it. Print follows the same click
' path.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Excel
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Reporting
Imports ProjectosFSE.Web.ProjectosFSEModule
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data

''' <summary>
''' Implements IAmReportButton so that a report host can read the report's names and run it through
''' Print.
''' </summary>
Public Class btExportaResumoFinal
    Implements IAmReportButton

    ''' <summary>
    ''' Users for whom TipoUtilizadorProgramaInovar is true get no report; all other users must
    ''' first have a class selected in ReportingHelper.
    ''' </summary>
    Private Sub btExelFormando_Click(sender As Object, e As EventArgs) Handles btExelFormando.Click
        If Not UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            If ReportingHelper.Reporting_Turma_Selecionada_Para_Excel Is Nothing Then
                MyMsg.W("Tem que selecionar uma turma!")
                Return
            End If

            Dim f = New JEscolheAnoLetivo
            f.PopulateForm()

            ' The handler is attached each time a dialog is created, and PassaDados detaches it,
            ' so each selection triggers generation once.
            AddHandler f.PassaSeleccao, AddressOf PassaDados

            f.ShowDialog()
        End If
    End Sub

    Private Sub PassaDados(ByVal sender As JEscolheAnoLetivo, ByVal val As Integer)
        RemoveHandler sender.PassaSeleccao, AddressOf PassaDados
        GeraDadosExcel(val)
    End Sub

    Private Sub GeraDadosExcel(ByVal anoLetivo As Integer)

        ' The join runs through FormadorEmAccao, so a trainer linked to several actions of the
        ' project appears several times; the Distinct calls below remove these repeats.
        Dim Formadores = DB.Select().From(Tables.Formador).InnerJoin(FormadorEmAccao.Fk_FormadorColumn, Formador.Pk_FormadorColumn).InnerJoin(Accao.Pk_AccaoColumn, FormadorEmAccao.Fk_AccaoColumn).Where(Accao.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of FormadorCollection)()
        Dim ListaNIFs = Formadores.Select(Function(x) x.NIF).Distinct.ToList()
        Dim ListaIDs = Formadores.Select(Function(x) x.Fk_Professor).Distinct.ToList()
        Dim accoes = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load()
        Dim ListaTurmas = accoes.Select(Function(x) x.Fk_Turma).Distinct.ToList()

        ' Both dictionaries are keyed by month number alone. This works because September–December
        ' and January–June never share a number. Example: for anoLetivo 2020, Sep–Dec 2020 go
        ' under keys 9–12 and Jan–Jun 2021 under keys 1–6.
        Dim CargasHorariasPorMes As New Dictionary(Of Integer, DataTable)
        Dim HorasNaoLectivasPorMes As New Dictionary(Of Integer, Dictionary(Of String, Double))

        Dim bdsql As New ProjectosFSE.DAL.BDConnFunctionsDocFormador()

        Dim listaMeses As New List(Of Date)

        For m = 9 To 12
            listaMeses.Add(New Date(anoLetivo, m, 1))
            CargasHorariasPorMes(m) = New ProjectosFSE.DAL.BDConnFunctionsDocFormador().DaDTComCargasHorarias(SessionData.ProjectoActivo.Fk_Medida, anoLetivo,
                                                                                               m, ListaIDs, SessionData.ProjectoActivo.Pk_Projecto, Nothing)
            ' The range runs from the 1st to the month's last day, which DaysInMonth gives; for
            ' example, February 2021 ends on day 28.
            HorasNaoLectivasPorMes(m) = New ProjectosFSE.DAL.BDConnFunctionsDocFormador().GetNumeroHorasNaoLectivoasProfessor(ListaNIFs, New Date(anoLetivo, m, 1),
                                                                                               New Date(anoLetivo, m, DateTime.DaysInMonth(anoLetivo, m)),
                                                                                               SessionData.ProjectoActivo.Fk_Medida, SessionData.ProjectoActivo.Pk_Projecto, ListaTurmas)
        Next

        For m = 1 To 6
            listaMeses.Add(New Date(anoLetivo + 1, m, 1))
            CargasHorariasPorMes(m) = New ProjectosFSE.DAL.BDConnFunctionsDocFormador().DaDTComCargasHorarias(SessionData.ProjectoActivo.Fk_Medida, anoLetivo + 1,
                                                                                               m, ListaIDs, SessionData.ProjectoActivo.Pk_Projecto, Nothing)
            ' The January–June months belong to the calendar year after anoLetivo.
            HorasNaoLectivasPorMes(m) = New ProjectosFSE.DAL.BDConnFunctionsDocFormador().GetNumeroHorasNaoLectivoasProfessor(ListaNIFs, New Date(anoLetivo + 1, m, 1),
                                                                                               New Date(anoLetivo + 1, m, DateTime.DaysInMonth(anoLetivo + 1, m)),
                                                                                               SessionData.ProjectoActivo.Fk_Medida, SessionData.ProjectoActivo.Pk_Projecto, ListaTurmas)
        Next

        ' DataTable column names must be unique, so the second block repeats the month names with
        ' a trailing space. The " " column is an empty separator. These names become the Excel
        ' header row.
        Dim DT = New DataTable()

        DT.Columns.Add("Nome", GetType(String))

        DT.Columns.Add("set", GetType(String))
        DT.Columns.Add("out", GetType(String))
        DT.Columns.Add("nov", GetType(String))
        DT.Columns.Add("dez", GetType(String))
        DT.Columns.Add("jan", GetType(String))
        DT.Columns.Add("fev", GetType(String))
        DT.Columns.Add("març", GetType(String))
        DT.Columns.Add("abril", GetType(String))
        DT.Columns.Add("maio", GetType(String))
        DT.Columns.Add("junho", GetType(String))
        DT.Columns.Add("total", GetType(String))

        DT.Columns.Add(" ", GetType(String))

        DT.Columns.Add("set ", GetType(String))
        DT.Columns.Add("out ", GetType(String))
        DT.Columns.Add("nov ", GetType(String))
        DT.Columns.Add("dez ", GetType(String))
        DT.Columns.Add("jan ", GetType(String))
        DT.Columns.Add("fev ", GetType(String))
        DT.Columns.Add("març ", GetType(String))
        DT.Columns.Add("abril ", GetType(String))
        DT.Columns.Add("maio ", GetType(String))
        DT.Columns.Add("junho ", GetType(String))
        DT.Columns.Add("total ", GetType(String))

        DT.AcceptChanges()

        ' Distinct over the anonymous (Nome, NIF, Fk_Professor) values removes join repeats. Each
        ' row gets 23 strings in column order: a name, 11 values, a blank, and 11 values.
        For Each c In From l In Formadores Select l.Nome, l.NIF, l.Fk_Professor Distinct Order By Nome
            Dim Linha As New List(Of String)

            Linha.Add(c.Nome)
            Dim horas As Double = 0
            For Each m In listaMeses
                ' Try yields 0.0 when the NIF has no entry for that month. listaMeses runs
                ' September to June, which matches the column order.
                Dim hl = HorasNaoLectivasPorMes(m.Month).Try(c.NIF, 0.0)
                horas = horas + hl
                ' Values are rounded to two decimals away from zero, so 0.125 becomes 0.13. The
                ' total adds the unrounded values, so it can differ slightly from the sum of the
                ' shown cells.
                Linha.Add(Math.Round(hl, 2, MidpointRounding.AwayFromZero).ToString())
            Next
            Linha.Add(Math.Round(horas, 2, MidpointRounding.AwayFromZero).ToString)

            Linha.Add("")
            Dim totalh = 0.0
            For Each m1 In listaMeses
                Dim sum = 0.0
                Dim DT1 = CargasHorariasPorMes(m1.Month)
                ' Only the first row that matches the professor is used, and a missing TotalHoras
                ' value counts as 0.0.
                Dim DR = DT1.Select("FK_Professor = " & c.Fk_Professor)
                If DR.Length > 0 Then
                    sum = sum + DR(0).Try("TotalHoras", 0.0)
                End If
                totalh = totalh + sum
                Linha.Add(Math.Round(sum, 2, MidpointRounding.AwayFromZero).ToString())
            Next
            Linha.Add(Math.Round(totalh, 2, MidpointRounding.AwayFromZero).ToString)

            DT.Rows.Add(Linha.ToArray())
        Next

        ' The file on disk has no extension; the name shown to the user gets ".xls" in CriaDoc.
        CriaDoc("Resumo final " & anoLetivo, DT)
    End Sub

    Private Sub CriaDoc(ByVal NomeFicheiro As String, ByVal DT As DataTable)


        ' The temporary folder is resolved per program user ID.
        Dim ficheiro As String = (Utils.GetPhysicalWebPathPastaTemporaria(Me, UserSession.GetFromSession.IDUtilizadorPrograma) & NomeFicheiro)

        Dim filenam As New System.IO.FileStream(ficheiro, IO.FileMode.Create)

        Dim excel = New ExcelWriter(filenam)

        ' nrows is the last row index. The header goes to Excel row 0 only while the first data
        ' row is handled, and data starts at row 1, so an empty table produces a file with no
        ' header.
        Dim nrows As Integer = DT.Rows.Count - 1
        Dim ncols As Integer = DT.Columns.Count

        Dim r = 0
        Dim rr As Integer = 1
        Dim c = 0

        excel.BeginWrite()

        While r <= nrows
            If r = 0 Then
                For c = 0 To ncols - 1
                    excel.WriteCell(0, c, DT.Columns(c).ColumnName.ToString())
                Next
            End If
            For c = 0 To ncols - 1
                excel.WriteCell(rr, c, DT.Rows(r)(c))
            Next
            rr = rr + 1
            r = r + 1
        End While
        excel.EndWrite()

        ' The stream is closed only after EndWrite; the table is then cleared and disposed, so
        ' callers must not reuse it.
        filenam.Close()

        DT.Clear()
        DT.Dispose()
        ' The "º" character is removed only from the name the document is offered under.
        ShowDocument.AbreDocumento(ficheiro, NomeFicheiro.Replace("º", "") & ".xls")
    End Sub

    ''' <summary>
    ''' The long report name is the button's tooltip text.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btExelFormando)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btExelFormando.Text
        End Get
    End Property

    ''' <summary>
    ''' PerformClick runs the same user checks and year dialog as a manual click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        btExelFormando.PerformClick()
    End Sub

    ''' <summary>
    ''' Rounds up to the next half unit: 3.0 stays 3, 3.2 becomes 3.5 and 3.7 becomes 4. Truncate
    ''' works toward zero, so -3.2 gives -2.5.
    ''' </summary>
    Private Function Arredonda(ByVal value As Double) As Double

        Dim n1 As Double = Math.Truncate(value)
        Dim n2 As Double = value - n1

        If n2 = 0 Then Return n1
        If n2 > 0.5 Then
            Return n1 + 1
        Else
            Return n1 + 0.5
        End If

    End Function
End Class
