' Shows the active project's approved amount and yearly accumulated amounts for each heading in a
' grid, with totals in labels below it. PopulateForm reads the project from the session and either
' clears the view or calls FillDGMontantesPorRubrica. That method builds the table, binds it,
' publishes it to ReportingHelper and sets the total labels; it then calls ConfiguraDataGrid to
' size the columns, and ConfiguraDataGrid calls ManageLocations to line the labels up under them.
' numAnos is set during the fill and read by both later steps, so they must run after it. Edits to
' the approved column are checked, added up, and kept in _DicionarioParaGravar until the save
' button sends them to the service; bus messages trigger a refill.
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Utils
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Web.Message
Imports MilaLia.Core.Web.Constants
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.Dto
Public Class ResumoMontantesRubrica
    Inherits MilaLia.Core.Web.UserControlBase
    Implements MilaLia.Core.Bus.IHandle(Of DocumentoFormandoApagado),
                                        MilaLia.Core.Bus.IHandle(Of DocumentoAlunoSaved),
                                        IHandle(Of DocumentoApagado),
                                        IHandle(Of DocumentoSaved),
                                        IHandle(Of ProjectoChanged)


    Private _Medida As ProjectosFSE.DAL.Medida
    Private _ProjectoActivo As Projecto
    ''' <summary>
    ''' Maps each heading key (the hidden Pk column) to its approved amount. The fill adds every row
    ''' and the cell handler overwrites the edited row. Nothing in this class removes entries, so
    ''' every key seen stays for the life of the control, and the whole dictionary goes to
    ''' SaveAprovado.
    ''' </summary>
    Dim _DicionarioParaGravar As New Dictionary(Of Integer, Double)
    ''' <summary>
    ''' Kept False while the DataSource is being assigned, so the change handler ignores cell
    ''' changes raised by the binding itself.
    ''' </summary>
    Private jaPreencheuDG As Boolean
    ''' <summary>
    ''' Linked to the save button and the grid in Load. PopulateForm switches it off while reloading
    ''' so that reloading is not treated as a user edit.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Number of year columns, from 2 to 4. It selects the row shape in the fill, the widths in
    ''' ConfiguraDataGrid and the label layout in ManageLocations.
    ''' </summary>
    Dim numAnos As Integer

    ''' <summary>
    ''' Full reload: it switches warnings off, applies the style, reads the session, then clears or
    ''' fills. The no-project branch returns before warnings are switched back on, so they stay off
    ''' until a later call finds a project.
    ''' </summary>
    Public Sub PopulateForm()

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Styler.ForceApply(Me)

        _Medida = SessionData.MedidaCorrente

        _ProjectoActivo = SessionData.ProjectoActivo

        If _ProjectoActivo Is Nothing Then
            lblAprovadoTotal.Text = ""
            lblResultadoTotal.Text = ""
            lblTextoTotal.Text = ""
            lblTotalAno1.Text = ""
            lblTotalAno2.Text = ""

            ' With a Nothing DataSource, ConfiguraDataGrid and ManageLocations do nothing.
            DGMontantesPorRubrica.DataSource = Nothing
            DGMontantesPorRubrica.Clear()
            Exit Sub
        Else
            ' These use the project's full start and end years, not the clamped column range. A
            ' 2019–2024 project reports 2024 here while the grid stops at 2022.
            ReportingHelper.Reporting_Ano_Execucao_1 = _ProjectoActivo.DataInicio.Year
            ReportingHelper.Reporting_Ano_Execucao_2 = _ProjectoActivo.DataFim.Year

            FillDGMontantesPorRubrica()
        End If

        dirtyWarning.SetWarningsToEnableTo(True)


    End Sub

    ''' <summary>
    ''' Requires _ProjectoActivo to be set, because its dates are read at once. It runs from
    ''' PopulateForm, after a save, and from each document message.
    ''' </summary>
    Private Sub FillDGMontantesPorRubrica()
        Dim ano1 As Integer = _ProjectoActivo.DataInicio.Year
        Dim ano2 As Integer = _ProjectoActivo.DataFim.Year
        ' Reset on every fill so the loop below counts the columns again.
        numAnos = 0

        Dim dt As New DataTable()
        dt.Columns.Add("Pk", GetType(Int32))
        dt.Columns.Add("SubRubrica", GetType(String))
        dt.Columns.Add("Aprovado", GetType(Double))
        ' The year range is inclusive, one column per calendar year, at least two and at most the
        ' four that the rows below and the service give. For example, a start in 2019 and an end in
        ' 2021 add three year columns, and numAnos becomes 3; a project within 2019 gets 2019 and
        ' 2020, one from 2019 to 2024 gets 2019 to 2022. The row values added below must follow this
        ' column order: Pk, SubRubrica, Aprovado, years, Total, blank.
        For ano = ano1 To Math.Min(Math.Max(ano2, ano1 + 1), ano1 + 3)
            numAnos += 1 'não tinha em conta caso o ano de início e o fim fossem o memso, por isso, esta cariável não funcionava neste caso
            dt.Columns.Add(ano, GetType(Double))
        Next
        dt.Columns.Add("Total", GetType(Double))
        dt.Columns.Add(" ", GetType(String))  'coluna n visível para o pessoal achar q há scrool e avisos de pagina confusos
        dt.AcceptChanges()

        Dim totalAprovado As Double = 0
        Dim totalAno1 As Double = 0
        Dim totalAno2 As Double = 0
        Dim totalAno3 As Double = 0
        Dim totalAno4 As Double = 0
        Dim totalResultado As Double = 0

        ' numAnos goes to the service, so the columns must be built before this call. If the
        ' service returns no rows, the result is an empty table and every total is zero.
        For Each execucao As ExecucaoFinanceiraPorRubricaView In (New ExecucaoFinanceiraService).GetAllResumoMontanteRubrica(_ProjectoActivo, numAnos)
            ' An approved amount typed in but not yet saved stays through a refill.
            If _DicionarioParaGravar.ContainsKey(execucao.idExecucaoFinanceiraPorRubrica) Then execucao.montanteAprovado = _DicionarioParaGravar(execucao.idExecucaoFinanceiraPorRubrica)
            ' Running sums for each possible layout. With yearly amounts 100, 50, 25 and 0 they
            ' are 150, 175 and 175. Only the sum that matches numAnos goes into the row and into
            ' totalResultado.
            Dim totalAno12 As Double = execucao.montanteAcumuladoAno1 + execucao.montanteAcumuladoAno2
            Dim totalAno123 As Double = totalAno12 + execucao.montanteAcumuladoAno3
            Dim totalAno1234 As Double = totalAno123 + execucao.montanteAcumuladoAno4

            ' Each branch must supply exactly one value per column: 8 for three years, 9 for four.
            ' Because numAnos is never below 2, Else is exactly the two-year case, with 7 values.
            If numAnos = 3 Then
                dt.Rows.Add(execucao.idExecucaoFinanceiraPorRubrica,
                            execucao.subRubrica & " - " & execucao.rubrica,
                            execucao.montanteAprovado,
                            execucao.montanteAcumuladoAno1,
                            execucao.montanteAcumuladoAno2,
                            execucao.montanteAcumuladoAno3,
                            totalAno123,
                            "")
                totalResultado += totalAno123

            ElseIf numAnos = 4 Then
                dt.Rows.Add(execucao.idExecucaoFinanceiraPorRubrica,
                            execucao.subRubrica & " - " & execucao.rubrica,
                            execucao.montanteAprovado,
                            execucao.montanteAcumuladoAno1,
                            execucao.montanteAcumuladoAno2,
                            execucao.montanteAcumuladoAno3,
                            execucao.montanteAcumuladoAno4,
                            totalAno1234,
                            "")
                totalResultado += totalAno1234

            Else
                dt.Rows.Add(execucao.idExecucaoFinanceiraPorRubrica,
                            execucao.subRubrica & " - " & execucao.rubrica,
                            execucao.montanteAprovado,
                            execucao.montanteAcumuladoAno1,
                            execucao.montanteAcumuladoAno2,
                            totalAno12,
                            "")
                totalResultado += totalAno12
            End If

            totalAprovado += execucao.montanteAprovado
            ' Year 3 and year 4 totals are added even when those columns are absent. Their labels
            ' are hidden in that case by ManageLocations.
            totalAno1 += execucao.montanteAcumuladoAno1
            totalAno2 += execucao.montanteAcumuladoAno2
            totalAno3 += execucao.montanteAcumuladoAno3
            totalAno4 += execucao.montanteAcumuladoAno4

            ' Each heading's approved amount goes under its key: the stored one on its first fill,
            ' the one kept above after that.
            _DicionarioParaGravar(execucao.idExecucaoFinanceiraPorRubrica) = execucao.montanteAprovado
        Next

        ' Guard around binding, read by the CellValueChanged handler.
        jaPreencheuDG = False

        DGMontantesPorRubrica.DataSource = dt

        jaPreencheuDG = True


        ' Reporting receives the totals as computed here. Later cell edits update only
        ' lblAprovadoTotal and do not change these values.
        ReportingHelper.Reporting_DT_Execucao_Financeira = dt
        ReportingHelper.Reporting_Total_Aprovado = totalAprovado
        ReportingHelper.Reporting_Total_Total = totalResultado

        ' Two decimals, so 1234.5 shows as 1234.50.
        lblAprovadoTotal.Text = Format(totalAprovado, "0.00")
        lblResultadoTotal.Text = Format(totalResultado, "0.00")
        lblTotalAno1.Text = Format(totalAno1, "0.00")
        lblTotalAno2.Text = Format(totalAno2, "0.00")
        lblAno3.Text = Format(totalAno3, "0.00")
        lblAno4.Text = Format(totalAno4, "0.00")

        'chamar a função que vai configurar a datagrid..pôr no fim, para salvaguardar possíveis erros dos sql que vêm lá para cima
        ConfiguraDataGrid()

    End Sub

    ''' <summary>
    ''' Column indexes follow the table: 0 is Pk, 1 is the heading name, 2 is Aprovado, then the
    ''' years, Total, and the blank column. Widths and formats are applied by index, so a change to
    ''' the column order in the fill must be repeated here.
    ''' </summary>
    Private Sub ConfiguraDataGrid()
        If DGMontantesPorRubrica.DataSource IsNot Nothing Then 'caso não haja nenhum projecto ativo selecionado, o datasource é null e tal traz uma exceção..

            For Each oDataGridViewColumn As DataGridViewColumn In DGMontantesPorRubrica.Columns
                oDataGridViewColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Next

            'ESCONDER O ID
            DGMontantesPorRubrica.Columns(0).Visible = False

            'CABEÇALHOS
            DGMontantesPorRubrica.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.FromArgb(255, 58, 44, 77)
            DGMontantesPorRubrica.ColumnHeadersHeight = 26
            DGMontantesPorRubrica.RowHeadersVisible = False

            'STYLE DEFAULT ROW
            DGMontantesPorRubrica.DefaultCellStyle.ForeColor = Drawing.Color.Gray
            DGMontantesPorRubrica.DefaultCellStyle.SelectionBackColor = Drawing.Color.FromArgb(255, 235, 138, 133)

            'MANUALMENTE DETERMINADOS OS VALORES DA COLUNA DA RUBRICA E DA COLUNA APROVADO, JÁ QUE SERVEM COMO BASE PARA AS RESTANTES
            DGMontantesPorRubrica.Columns(2).Width = 101

            ' Right-aligns and formats Aprovado and the next three columns. In the two-year layout
            ' those are the two years and Total; the four-year branch below also formats indexes 6
            ' and 7.
            For i As Integer = 2 To 5
                DGMontantesPorRubrica.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DGMontantesPorRubrica.Columns(i).DefaultCellStyle.Format = "0.00"
            Next

            'certificar de que o texto total fica alinhado à esquerda com o resto das colunas
            lblTextoTotal.Left = DGMontantesPorRubrica.Left

            ' In every layout the last width, 18, belongs to the blank column.
            If numAnos = 3 Then
                DGMontantesPorRubrica.Columns(3).Width = 72
                DGMontantesPorRubrica.Columns(4).Width = 72
                DGMontantesPorRubrica.Columns(5).Width = 72
                DGMontantesPorRubrica.Columns(6).Width = 73
                DGMontantesPorRubrica.Columns(7).Width = 18

            ElseIf numAnos = 4 Then
                DGMontantesPorRubrica.Columns(3).Width = 57
                DGMontantesPorRubrica.Columns(4).Width = 57
                DGMontantesPorRubrica.Columns(5).Width = 57
                DGMontantesPorRubrica.Columns(6).Width = 57
                DGMontantesPorRubrica.Columns(7).Width = 62
                DGMontantesPorRubrica.Columns(8).Width = 18


                'as colunas do ano 3 e 4 estavam sem a opção de formatação que tinha nas outras duas colunas
                DGMontantesPorRubrica.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DGMontantesPorRubrica.Columns(6).DefaultCellStyle.Format = "0.00"
                DGMontantesPorRubrica.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DGMontantesPorRubrica.Columns(7).DefaultCellStyle.Format = "0.00"
            Else
                DGMontantesPorRubrica.Columns(3).Width = 85
                DGMontantesPorRubrica.Columns(4).Width = 85
                DGMontantesPorRubrica.Columns(5).Width = 90
                DGMontantesPorRubrica.Columns(6).Width = 18

            End If

            'ajustar o nome da rubrica para o texto
            DGMontantesPorRubrica.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            For Each coluna As DataGridViewColumn In DGMontantesPorRubrica.Columns
                coluna.SortMode = DataGridViewColumnSortMode.NotSortable

                'SOMENTE PERMITIDO EDITAR O NÚMERO 2 
                If coluna.Index <> 2 Then
                    coluna.ReadOnly = True
                End If
            Next

            DGMontantesPorRubrica.Update()

            ' Called last because it copies the widths set above.
            ManageLocations()

        End If
    End Sub

    ''' <summary>
    ''' Lays the total labels out as a row under the grid. The text label ends 10 px before the end
    ''' of column 1, the approved label starts where column 2 starts, and each following label
    ''' starts at the previous label's Right. With grid Left 10, column 1 width 300 and a text label
    ''' 50 wide, the text label sits at 250 and the approved label at 310.
    ''' </summary>
    Public Sub ManageLocations()

        'NÃO FAZ NADA CASO A DATA GRID ESTEJA VAZIA
        If DGMontantesPorRubrica.DataSource IsNot Nothing Then
            If numAnos = 3 Then
                lblAno3.Visible = True
                lblAprovadoTotal.Width = DGMontantesPorRubrica.Columns(2).Width
                lblTotalAno1.Width = DGMontantesPorRubrica.Columns(3).Width
                lblTotalAno2.Width = DGMontantesPorRubrica.Columns(4).Width
                lblAno3.Width = DGMontantesPorRubrica.Columns(5).Width
                lblResultadoTotal.Width = DGMontantesPorRubrica.Columns(6).Width
                lblTextoTotal.Left = DGMontantesPorRubrica.Left + DGMontantesPorRubrica.Columns(1).Width - lblTextoTotal.Width - 10
                lblAprovadoTotal.Left = DGMontantesPorRubrica.Left + DGMontantesPorRubrica.Columns(1).Width
                lblTotalAno1.Left = lblAprovadoTotal.Right
                lblTotalAno2.Left = lblTotalAno1.Right
                lblAno3.Left = lblTotalAno2.Right
                lblResultadoTotal.Left = lblAno3.Right
            ElseIf numAnos = 4 Then
                lblAno3.Visible = True
                lblAno4.Visible = True
                lblAprovadoTotal.Width = DGMontantesPorRubrica.Columns(2).Width
                lblTotalAno1.Width = DGMontantesPorRubrica.Columns(3).Width
                lblTotalAno2.Width = DGMontantesPorRubrica.Columns(4).Width
                lblAno3.Width = DGMontantesPorRubrica.Columns(5).Width
                lblAno4.Width = DGMontantesPorRubrica.Columns(6).Width
                lblResultadoTotal.Width = DGMontantesPorRubrica.Columns(7).Width
                lblTextoTotal.Left = DGMontantesPorRubrica.Left + DGMontantesPorRubrica.Columns(1).Width - lblTextoTotal.Width - 10
                lblAprovadoTotal.Left = DGMontantesPorRubrica.Left + DGMontantesPorRubrica.Columns(1).Width
                lblTotalAno1.Left = lblAprovadoTotal.Right
                lblTotalAno2.Left = lblTotalAno1.Right
                lblAno3.Left = lblTotalAno2.Right
                lblAno4.Left = lblAno3.Right
                lblResultadoTotal.Left = lblAno4.Right
            Else
                ' The year 3 and year 4 labels still receive text from the fill, but they are
                ' hidden here.
                lblAno3.Visible = False
                lblAno4.Visible = False
                lblAprovadoTotal.Width = DGMontantesPorRubrica.Columns(2).Width
                lblTotalAno1.Width = DGMontantesPorRubrica.Columns(3).Width
                lblTotalAno2.Width = DGMontantesPorRubrica.Columns(4).Width
                lblResultadoTotal.Width = DGMontantesPorRubrica.Columns(5).Width
                lblTextoTotal.Left = DGMontantesPorRubrica.Left + DGMontantesPorRubrica.Columns(1).Width - lblTextoTotal.Width - 10
                lblAprovadoTotal.Left = DGMontantesPorRubrica.Left + DGMontantesPorRubrica.Columns(1).Width
                lblTotalAno1.Left = lblAprovadoTotal.Right
                lblTotalAno2.Left = lblTotalAno1.Right
                lblResultadoTotal.Left = lblTotalAno2.Right
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the value is rejected, after warning the user and resetting the current
    ''' row's Aprovado cell to 0. When both checks fail, the decimals message replaces the numeric
    ''' one. Only a comma is treated as the decimal separator: "12,345" is rejected for having three
    ''' decimals, while "12,34" passes.
    ''' </summary>
    Private Function BadDataOn(Valor As String) As Boolean

        Dim msg As String = ""

        If Not IsNumeric(Valor) Then _
            msg = "O valor que intruduziu tem que ser numérico." & vbNewLine

        If Valor.Contains(",") AndAlso Split(Valor, ",")(1).Length > 2 Then _
            msg = "O valor que intruduziu só pode ter duas casas décimais."

        If msg = "" Then
            Return False
        Else
            MyMsg.W(msg)
            DGMontantesPorRubrica.CurrentRow.Cells(2).Value = 0
            Return True
        End If
    End Function


    ''' <summary>
    ''' Saves every entry in the dictionary, not only the edited rows, then refills. After the save,
    ''' the stored values and the dictionary agree.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim execFinServ As New ExecucaoFinanceiraService
        execFinServ.SaveAprovado(_DicionarioParaGravar)

        Me.CmdGravar.Enabled = False

        FillDGMontantesPorRubrica()

    End Sub

    ''' <summary>
    ''' Registers with the bus once for each of the five message types. Messages reach the handlers
    ''' only after the control has loaded.
    ''' </summary>
    Private Sub ResumoMontantesRubrica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WeakReferenceBus.Instance.Register(DirectCast(Me, IHandle(Of ProjectoChanged)))
        WeakReferenceBus.Instance.Register(DirectCast(Me, IHandle(Of DocumentoFormandoApagado)))
        WeakReferenceBus.Instance.Register(DirectCast(Me, IHandle(Of DocumentoSaved)))
        WeakReferenceBus.Instance.Register(DirectCast(Me, IHandle(Of DocumentoAlunoSaved)))
        WeakReferenceBus.Instance.Register(DirectCast(Me, IHandle(Of DocumentoApagado)))

        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(DGMontantesPorRubrica)

    End Sub

    ''' <summary>
    ''' A single property answers Identity for all five interfaces with the session id.
    ''' </summary>
    Public ReadOnly Property Identity1 As String Implements IHandle(Of DocumentoSaved).Identity, IHandle(Of DocumentoAlunoSaved).Identity, IHandle(Of DocumentoApagado).Identity, IHandle(Of DocumentoFormandoApagado).Identity, IHandle(Of ProjectoChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' Document messages only refill, so unsaved approved amounts survive through the dictionary.
    ''' Only ProjectoChanged rereads the session project through PopulateForm.
    ''' </summary>
    Public Sub React(message As DocumentoSaved) Implements IHandle(Of DocumentoSaved).React
        FillDGMontantesPorRubrica()
    End Sub

    Public Sub React1(message As DocumentoApagado) Implements IHandle(Of DocumentoApagado).React
        FillDGMontantesPorRubrica()
    End Sub

    Public Sub React2(message As DocumentoFormandoApagado) Implements IHandle(Of DocumentoFormandoApagado).React
        FillDGMontantesPorRubrica()
    End Sub


    Public Sub React3(message As DocumentoAlunoSaved) Implements IHandle(Of DocumentoAlunoSaved).React
        FillDGMontantesPorRubrica()
    End Sub


    Public Sub React4(message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        PopulateForm()
    End Sub

    'AO MUDAR O VALOR, ALTERA LOGO O VALOR TOTAL DO APROVADO
    Private Sub DGMontantesPorRubrica_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGMontantesPorRubrica.CellValueChanged
        If jaPreencheuDG Then   'não executa nada caso o controlo esteja ainda a ser carregado



            Dim row As DataGridViewRow = GetDGViewRow(sender, e)

            Dim _Valor = row.Cells(2).Value
            ' The button is disabled before the check, so a rejected value leaves saving
            ' unavailable until a valid edit follows.
            Me.CmdGravar.Enabled = False

            If BadDataOn(_Valor.ToString()) Then
                Exit Sub
            End If

            Me.CmdGravar.Enabled = True

            Dim soma As Double = 0

            For Each rowDG As DataGridViewRow In DGMontantesPorRubrica.Rows
                Dim montante As Double = UtilService.CDouble(rowDG.Cells(2).Value)
                soma += montante
            Next

            lblAprovadoTotal.Text = Format(Math.Round(soma, 2), "0.00")
            ' The key comes from hidden column 0, which is the same Pk the fill uses.
            _DicionarioParaGravar(row.Cells(0).Value) = _Valor
        End If

    End Sub

    Private Sub DGMontantesPorRubrica_SelectionChanged(sender As Object, e As EventArgs) Handles DGMontantesPorRubrica.SelectionChanged
        ' Stops the lookup below when nothing is selected.
        If DGMontantesPorRubrica.SelectedCells.Count = 0 Then Exit Sub
        DGMontantesPorRubrica.CurrentCell = DGMontantesPorRubrica.SelectedCells.Item(2)
    End Sub

End Class
