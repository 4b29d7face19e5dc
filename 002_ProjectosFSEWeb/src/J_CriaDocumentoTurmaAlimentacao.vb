' Builds meal documents for one class. The grid lists the class's students with their ASE escalão
' and unit value, and the user edits meal counts or recalculates them from SIGE3. Saving creates
' either one document per student or a single in-kind document, optionally posted to accounting
' first. PopulateForm must run first, because it stores the project, action, rubric, dates and
' save callback that every other method reads. Saving goes from btnGuardar through a chooser
' dialog into GuardaAlimentaocao, which switches to GuardaAlimentacaoEspecie when
' alimentacaoEspecie is set. Both save paths publish DocumentoAlunoSaved and invoke the stored
' callback with the new ids.
Imports ProjectosFSE.Dto
Imports ProjectosFSE.DAL
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Web
Imports ContabilidadeDAL.DALDTOs
Imports ProjectosFSE.Domain
Imports ProjectosFSE.Domain.Factorys


Public Class J_CriaDocumentoTurmaAlimentacao
    Inherits UserControlBase
    ''' <summary>
    ''' Callback given to PopulateForm and invoked with the ids returned by either save service; it
    ''' is only assigned there.
    ''' </summary>
    Dim mySaveAction As Action(Of List(Of Integer))
    Private sSige3 As New SIGE3Service()
    Private sDocFormando As New DocumentosFormandoServices()
    Private sContab As New ContabilidadeDAL.DAL.FSEService()
    Dim dirtyWarning As New WarningOnDirty()
    ''' <summary>
    ''' The project is taken from SessionData.ProjectoActivo when PopulateForm runs, and later
    ''' project checks read this copy.
    ''' </summary>
    Dim myProjecto As Projecto
    ''' <summary>
    ''' A value of 0 is treated as "no class chosen" by btnRecalcular_Click.
    ''' </summary>
    Dim myFkAccao As Integer
    Dim myFkRubrica As Integer

    Dim myDataInicio As Date
    Dim myDataFim As Date
    ''' <summary>
    ''' Decides whether saving takes the per-student path or the single in-kind path; it is written
    ''' by PopulateForm and EspecieChanged.
    ''' </summary>
    Dim alimentacaoEspecie As Boolean

    Dim sTFormando As New DocumentosFormandoServices
    ''' <summary>
    ''' Meal dates keyed by process number, filled only by btnRecalcular_Click; both save services
    ''' receive it, so it is Nothing if no recalculation happened.
    ''' </summary>
    Dim _DataTableDatasRefeicao As List(Of DatasRefeicaoView)
    ''' <summary>
    ''' Assigned only on the no-accounting MEFF path; the other save paths pass whatever value it
    ''' already holds.
    ''' </summary>
    Dim myInfo As DocumentosFormandoServices.InfoComplementarDocGeral = Nothing

    ''' <summary>
    ''' Changes only the rubric used when saving; the grid is not reloaded.
    ''' </summary>
    Public Sub SetRubrica(Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub

    ''' <summary>
    ''' Warnings are switched off while the grid is filled, so the rows added by code do not mark
    ''' the form dirty, and are switched back on at the end.
    ''' </summary>
    Public Sub PopulateForm(Fk_Rubrica As Integer, dataInicio As Date, dataFim As Date, _
                            Fk_Accao As Integer, especie As Boolean,
                            saveAction As Action(Of List(Of Integer)), incluirNaoFinanciados As Boolean)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()


        mySaveAction = saveAction
        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim
        myFkAccao = Fk_Accao

        ' Depends on the active project's AlimentacaoEspecie flag, not on the especie argument.
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade = False And SessionData.ProjectoActivo.AlimentacaoEspecie = True Then
            PASemGestRec.Visible = True
        End If
        alimentacaoEspecie = especie
        ' The recalculate button is shown only when SIGE3 is available.
        If ApplicationHelper.GetFromApplication.TemSIGE3 = True Or ApplicationHelper.GetFromApplication.TemSIGE3 = True Then
            btnRecalcular.Visible = True
        End If
        PreencheAlunosTurma(incluirNaoFinanciados)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
    Public Sub EspecieChanged(state As Boolean)
        alimentacaoEspecie = state
    End Sub
    ''' <summary>
    ''' The value-changed handler is detached so that each Rows.Add does not run the propagation
    ''' logic in DG_CellValueChanged. Each row starts with 0 meals and an empty total, and its Tag
    ''' holds the DadosFormandoAccao that recalculation and saving read back.
    ''' </summary>
    Public Sub PreencheAlunosTurma(incluirNaoFinanciados As Boolean)
        RemoveHandler DG.CellValueChanged, AddressOf DG_CellValueChanged

        Dim alunos As List(Of DadosFormandoAccao) = (New FormandosServices).GetFormandosDoCurso(myFkAccao, incluirNaoFinanciados)
        Dim alunosPkAlunos As List(Of Integer) = alunos.Select(Function(x) x.idFormando).ToList
        ' All links for the listed students are fetched in one call, then matched per student by
        ' formando and action.
        Dim ligacoes As List(Of FormandoEmAccao) = sDocFormando.GetLigacaoAlunoProjectoTurma(alunosPkAlunos, myProjecto.Pk_Projecto).GetList
        DG.Clear()
        For Each v In alunos.OrderBy(Function(x) x.NomeFormando)
            'Se Projecto AAC e Aluno nao for AAC, passara ao Lado
            If myProjecto.Fk_Medida = 1 And v.ID_SitucaoMatricula <> 1 Then
            Else
                Dim myPkAluno As Integer = v.idFormando
                Dim ligacao As FormandoEmAccao = ligacoes.Find(Function(x) x.Fk_Formando = myPkAluno And x.Fk_Accao = myFkAccao)
                ' Students without a link get no escalão, and Nothing is still passed to
                ' GetValorPorEscalao for the unit value.
                Dim Escalao As String = If(ligacao IsNot Nothing, ligacao.EscalaoASE, Nothing)
                Dim ValorUni As Double = sDocFormando.GetValorPorEscalao(SessionData.ProjectoActivo.Pk_Projecto, Escalao)
                DG.Rows.Add(v.NumeroProcesso, v.NomeFormando, Escalao, 0, ValorUni, Nothing)
                DG.LastRow.Tag = v
            End If
        Next
        AddHandler DG.CellValueChanged, AddressOf DG_CellValueChanged
    End Sub
    Private Sub btnRecalcular_Click(sender As Object, e As EventArgs) Handles btnRecalcular.Click

        ' Without a class the grid has no meaningful rows to recalculate.
        If myFkAccao = 0 Then
            MyMsg.W("Tem que escolher uma turma!")
            Exit Sub
        End If

        ' Detached so that writing counts and totals below does not trigger the propagation
        ' handler.
        RemoveHandler DG.CellValueChanged, AddressOf DG_CellValueChanged

        Dim s As New InovarServices.EnsinoBasico.AlunoService
        Dim TodosoAlunos As New List(Of Tuple(Of Integer, Integer))
        For Each Row As DataGridViewRow In DG.Rows
            Dim Aluno As DadosFormandoAccao = Row.Tag
            ' Pairs the SIGE3-side id resolved from the process number with the process number
            ' itself, which is the key used to match dates back to rows.
            TodosoAlunos.Add(Tuple.Create(s.DaIDAlunoPeloProcesso(Aluno.NumeroProcesso, 1), Aluno.NumeroProcesso))
        Next

        ' Reset on every recalculation so dates from an earlier run are not counted twice.
        _DataTableDatasRefeicao = New List(Of DatasRefeicaoView)

        Try
            'Pega nas Datas de Alimentação com Senha a SIM
            If ApplicationHelper.GetFromApplication.TemSIGE3 Then
                Dim s3Service As New InovarServices.Sige3ws36.SIGE3WebServiceSoapClient

                ' The SOAP client and sSige3 are both pointed at the configured SIGE3 address
                ' before any call.
                s3Service.Endpoint.Address = New System.ServiceModel.EndpointAddress(ApplicationHelper.GetFromApplication.CnnSIGE)
                sSige3.SetUrl(ApplicationHelper.GetFromApplication.CnnSIGE)

                For Each AlunoTuple As Tuple(Of Integer, Integer) In TodosoAlunos
                    Dim MyPkAluno = AlunoTuple.Item1
                    Dim NumProcesso = AlunoTuple.Item2
                    Dim user As InovarServices.Sige3ws36.WSUtilizador = s3Service.GetUtilizadorByExternalID(MyPkAluno)

                    ' Students with no SIGE3 user are skipped, so their count becomes 0 in the
                    ' recount below.
                    If user Is Nothing OrElse user.ID = 0 Then
                        Continue For
                    End If

                    ' SenhasMarcadas from the application settings is passed through as the filter
                    ' for which meals are returned.
                    Dim datas As DataTable = sSige3.DaRefeicoesAluno(user.ID, myDataInicio, myDataFim, ApplicationHelper.GetFromApplication.SenhasMarcadas, s3Service)

                    For Each row As DataRow In datas.Rows
                        _DataTableDatasRefeicao.Add(New DatasRefeicaoView(NumProcesso, CDate(row.Item("Dia")), 0))
                    Next
                Next
            End If

            'RECALCULA O N REFERENCIAS
            For Each Row As DataGridViewRow In DG.Rows
                Dim Aluno As DadosFormandoAccao = Row.Tag
                ' The meal count is the number of dates found for the process number; for example,
                ' 12 dates give 12 in the cell.
                Dim lista As List(Of DatasRefeicaoView) = _DataTableDatasRefeicao.FindAll(Function(x) x.NumProcesso = Aluno.NumeroProcesso)
                Row.Cells(dgtNRefeicao.Index).Value = lista.Count
            Next

            Dim somaTotal As Double = 0

            'RECALCULA O VALOR TOTAL
            For Each Row As DataGridViewRow In DG.Rows
                ' Cells may hold text, so values go through CDoublePontosParaVirgula before
                ' multiplying.
                Dim nRefeicao As Decimal = UtilService.CDoublePontosParaVirgula(Row.Cells(dgtNRefeicao.Index).Value)
                Dim ValorU As Decimal = UtilService.CDoublePontosParaVirgula(Row.Cells(dgtVUni.Index).Value)
                Row.Cells(dgtVTotal.Index).Value = nRefeicao * ValorU
                somaTotal += nRefeicao * ValorU
            Next
            ' Example: a row with 12 meals at 1.46 adds 17.52, and the label shows the sum rounded
            ' to two places.
            lbltotal.Text = "Total: " & Math.Round(somaTotal, 2).ToString
        Catch ex As Exception
            ' On any failure the message is shown and the grid keeps whatever values were already
            ' written; the handler is reattached after the Try either way.
            MyMsg.W(ex.Message)
        End Try

        AddHandler DG.CellValueChanged, AddressOf DG_CellValueChanged
    End Sub

    Private Sub DGAlimentacao_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
    End Sub

    ''' <summary>
    ''' Recomputes the edited row's total, then updates every other row. When the meal-count column
    ''' was edited, rows still at 0 receive the same count. Rows with the same escalão take this
    ''' row's unit value, whatever column changed. The label sums all totals. Example: setting row A
    ''' to 20 meals at 1.46 fills an empty row B with 20, and if B shares A's escalão it also gets
    ''' 1.46, giving 29.20 each and 58.40 in total.
    ''' </summary>
    Private Sub DG_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)

        ' Returns before the handler is detached, so it stays attached in that case.
        If DG.CurrentRow Is Nothing Then Return
        RemoveHandler DG.CellValueChanged, AddressOf DG_CellValueChanged

        ' Values are read from CurrentRow, while the loop below skips the row at e.RowIndex.
        Dim c As DataGridViewRow = DG.CurrentRow
        Dim myEscalao As String = c.Cells(dgtEscalao.Index).Value?.ToString
        Dim nRef As Decimal = UtilService.CDoublePontosParaVirgula(c.Cells(dgtNRefeicao.Index).Value)
        Dim valorUni As Decimal = UtilService.CDoublePontosParaVirgula(c.Cells(dgtVUni.Index).Value)

        Dim valorTotal As Decimal = nRef * valorUni
        c.Cells(dgtVTotal.Index).Value = valorTotal

        For Each Row As DataGridViewRow In DG.Rows
            If Row.Index <> e.RowIndex Then
                If e.ColumnIndex = dgtNRefeicao.Index Then 'SE MUDOU VALOR NA N.REFEICAO
                    Dim _Row_N_Refeicao As Decimal = UtilService.CDoublePontosParaVirgula(Row.Cells(dgtNRefeicao.Index).Value)
                    If _Row_N_Refeicao = 0 Then   'Se Estiver vazio, Copia
                        Row.Cells(dgtNRefeicao.Index).Value = nRef
                    End If
                End If

                If Row.Cells(dgtEscalao.Index).Value = myEscalao Then 'SE TEM O MESMO ESCALAO
                    Row.Cells(dgtVUni.Index).Value = valorUni
                End If

                ' The meal count here is read by column name through Utils.CDouble, and the unit
                ' value through CDoublePontosParaVirgula.
                Dim total As Double = Utils.CDouble(Row.Cells(dgtNRefeicao.Name).Value) * UtilService.CDoublePontosParaVirgula(Row.Cells(dgtVUni.Index).Value)
                Row.Cells(dgtVTotal.Index).Value = total
                valorTotal += total
            End If
        Next

        ' valorTotal already holds the edited row's total, so the label covers every row.
        lbltotal.Text = "Total: " & Math.Round(valorTotal, 2).ToString

        AddHandler DG.CellValueChanged, AddressOf DG_CellValueChanged
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        ' Saving is refused when the project's cost structure has no economic classification for
        ' meals in the year of the start date.
        If ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Alimentacao, myProjecto.Pk_Projecto, myDataInicio.Year) = "" Then
            MyMsg.W("Para poder adicionar um documento de alimentação, " & _
                             "tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Exit Sub
        End If

        'GestContEsc
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            'Se tiver InovarContabilidade Ativo 
            'Faz a Verificacao da Lista de Meffs
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?",
                     AddressOf ValidaCentroCustos,
                     AddressOf ValidaMEFF)
        Else
            ValidaMEFFSemContabilidade()
        End If
    End Sub

    ''' <summary>
    ''' The dialog's CentroCustosSelecionado event supplies cost centre, registration date, MEFF,
    ''' analytic data and folio to GuardaGestContEsc.
    ''' </summary>
    Private Sub ValidaCentroCustos()
        Dim j As New JNewEscolheCentroDeCustos
        j.PopulateForm()
        AddHandler j.CentroCustosSelecionado, AddressOf GuardaGestContEsc
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' MeffEscolhido supplies only the MEFF id, so nothing is posted to accounting.
    ''' </summary>
    Private Sub ValidaMEFF()
        Dim j As New J_EscolheMEFFParaGuardar
        j.PopulateForm()
        AddHandler j.MeffEscolhido, AddressOf GuardaNormal
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' This dialog's MeffEscolhido supplies an InfoComplementarDocGeral rather than a bare id.
    ''' </summary>
    Private Sub ValidaMEFFSemContabilidade()
        Dim j As New J_EscolheMEFFParaGuardarSemContabilidade
        j.PopulateForm()
        AddHandler j.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps the extra info so the save service receives it.
    ''' </summary>
    Private Sub GuardaNormalSemContabilidade(info As DocumentosFormandoServices.InfoComplementarDocGeral)
        myInfo = info
        GuardaAlimentaocao(info.IdMEFF, False, 0, Nothing, 0)
    End Sub

    ''' <summary>
    ''' The only caller that passes DataRegisto; the other paths leave the optional date at its
    ''' default.
    ''' </summary>
    Private Sub GuardaGestContEsc(idCentroCustos As Integer, DataRegisto As Date, idMEFF As Integer, dAnalitica As DTOAnalitica, idFolio As Integer)
        GuardaAlimentaocao(idMEFF, True, idCentroCustos, dAnalitica, idFolio, DataRegisto)
    End Sub

    Private Sub GuardaNormal(idMEFF As Integer)
        GuardaAlimentaocao(idMEFF, False, 0, Nothing, 0)
    End Sub

    ''' <summary>
    ''' Per-student path: each row with a non-zero total becomes a DataTable row. When posting, each
    ''' row is first validated and then recorded as its own accounting document, and that document's
    ''' number, dates and key go into the row. The first validation or posting error stops the loop.
    ''' If no row was collected yet, nothing is saved; otherwise the rows already posted are still
    ''' saved.
    ''' </summary>
    Private Sub GuardaAlimentaocao(idMEFF As Integer, GuardaNoGestContEsc As Boolean, idCentroCustos As Integer, dAnalitica As DTOAnalitica, idFolio As Integer, Optional DataRegisto As Date = Nothing)
        If alimentacaoEspecie = True Then
            GuardaAlimentacaoEspecie(GuardaNoGestContEsc, idCentroCustos, idMEFF, dAnalitica, idFolio, DataRegisto)
            Exit Sub
        End If

        'Criar DataTable para passar para o metodo BE
        Dim dt As New DataTable
        ' The column order must match the values passed to dt.Rows.Add further down.
        dt.Columns.Add("Pk_Aluno", GetType(Integer))
        dt.Columns.Add("Escalao", GetType(String))
        dt.Columns.Add("NRef", GetType(Double))
        dt.Columns.Add("ValorUni", GetType(Double))
        dt.Columns.Add("NDoc", GetType(Integer))
        dt.Columns.Add("DataRegisto", GetType(Date))
        dt.Columns.Add("DataFactura", GetType(Date))
        dt.Columns.Add("ID", GetType(Integer))
        dt.AcceptChanges()

        'Obter as linhas da DG
        For Each row As DataGridViewRow In DG.Rows
            Dim myFormando As DadosFormandoAccao = row.Tag

            If UtilService.CDoublePontosParaVirgula(row.Cells(dgtVTotal.Index).Value) <> 0 Then
                Dim numDoc As Integer = 0  'Numero de Documento do Gestao de Contabilidade
                ' When nothing is posted, the document number stays 0 and these keep their type
                ' defaults.
                Dim myData As Date

                Dim myDataFatura As Date
                Dim myPK As Integer
                If GuardaNoGestContEsc Then
                    Dim myAluno As Domain.DAL.Formando = FormandoFactory.GetById(myFormando.idFormando)
                    If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then  'GestCont
                        Dim myAno As Integer = DataRegisto.Year
                        Dim classEconomica As String = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Alimentacao, myProjecto.Pk_Projecto, DataRegisto.Year)
                        Dim ErroNoDocumento As String = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Alimentacao, 0, DataRegisto.Year, row.Cells(dgtVTotal.Name).Value, classEconomica, DataRegisto, idFolio)
                        If Not ErroNoDocumento = "" Then
                            MyMsg.W(ErroNoDocumento)
                            ' Ends without saving only when nothing has been posted yet, so
                            ' documents already created in accounting still get their local
                            ' record.
                            If dt.Rows.Count = 0 Then Exit Sub
                            Exit For
                        End If

                        Dim myEncargo As DTOEncargo
                        Try
                            myEncargo = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Alimentacao, myAluno.Fk_Aluno, DataRegisto.Year _
                                                                , row.Cells(dgtVTotal.Name).Value, classEconomica, _
                                                                0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
                        Catch ex As Exception
                            MyMsg.W(ex.Message)
                            If dt.Rows.Count = 0 Then Exit Sub
                            Exit For
                        End Try

                        numDoc = myEncargo.Numero_RDF
                        myData = myEncargo.Data_RDF
                        myDataFatura = myEncargo.Data_Fatura
                        myPK = myEncargo.PK_Encargo
                    End If
                End If

                dt.Rows.Add(myFormando.idFormando, row.Cells(dgtEscalao.Index).Value, UtilService.CDoublePontosParaVirgula(row.Cells(dgtNRefeicao.Index).Value), UtilService.CDoublePontosParaVirgula(row.Cells(dgtVUni.Index).Value), numDoc, myData, myDataFatura, myPK)
                dt.AcceptChanges()
            End If
        Next

        ' Reached when every row has a zero total, or when no row was kept before the loop
        ' stopped.
        If dt.Rows.Count = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher os dados do documento!")
            Exit Sub
        End If

        ' The service returns the new document ids, which are broadcast on the bus and then handed
        ' to the callback.
        Dim myNewList As List(Of Integer) = sTFormando.SaveDocumentosAlimentacao(myFkRubrica, myProjecto.Pk_Projecto, idMEFF,
                                                            dt, myDataInicio, myDataFim, myProjecto.AlimentacaoEspecie, GuardaNoGestContEsc, _DataTableDatasRefeicao, myInfo)
        Bus.WeakReferenceBus.Instance.Publish(Of Message.DocumentoAlunoSaved)(New Message.DocumentoAlunoSaved(Me.SessionId, myNewList))
        mySaveAction.Invoke(myNewList)
    End Sub

    ''' <summary>
    ''' In-kind path: all rows with a non-zero total are aggregated into one document. At most one
    ''' accounting entry is made, for the summed value, and the per-student rows are passed to the
    ''' save service alongside it.
    ''' </summary>
    Private Sub GuardaAlimentacaoEspecie(GuardaContab As Boolean, idCentroCustos As Integer,
                                         idMEFF As Integer, dAnalitica As DTOAnalitica,
                                         idFolio As Integer, Optional DataRegisto As Date = Nothing)
        Dim myDt As New DataTable
        myDt.Columns.Add("Pk_Aluno", GetType(Integer))
        myDt.Columns.Add("NRefeicoes", GetType(Double))
        myDt.Columns.Add("ValorRefeicao", GetType(Double))
        myDt.Columns.Add("Escalao", GetType(String))
        myDt.AcceptChanges()

        ' Totals cover only the rows that are included, i.e. those with a non-zero total.
        Dim myTotalRefeicoes As Integer = 0
        Dim myTotalValor As Double = 0


        For Each Row As DataGridViewRow In DG.Rows
            Dim myFormando As DadosFormandoAccao = Row.Tag
            If UtilService.CDoublePontosParaVirgula(Row.Cells(dgtVTotal.Index).Value) <> 0 Then
                myTotalRefeicoes += UtilService.CDoublePontosParaVirgula(Row.Cells(dgtNRefeicao.Index).Value)
                myTotalValor += UtilService.CDoublePontosParaVirgula(Row.Cells(dgtVTotal.Index).Value)

                myDt.Rows.Add(myFormando.idFormando,
                      UtilService.CDoublePontosParaVirgula(Row.Cells(dgtNRefeicao.Index).Value),
                      UtilService.CDoublePontosParaVirgula(Row.Cells(dgtVUni.Index).Value),
                      Row.Cells(dgtEscalao.Index).Value)
                myDt.AcceptChanges()
            End If
        Next

        ' A zero sum means no row was included, so nothing is posted or saved.
        If myTotalValor = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher pelo menos um registo do documento!")
            Exit Sub
        End If

        'Agora tenho de pegar no ValorTotal, e dividir pelo numero_Refeicao
        'Para obter o valor da Refeicao
        Dim myValorPorRef As Double = myTotalValor / myTotalRefeicoes


        Dim myEncargo As DTOEncargo = Nothing

        ' Posting needs both the user's choice and accounting being enabled.
        If GuardaContab And ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            Dim myAno As Integer = DataRegisto.Year
            Dim classEconomica As String = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Alimentacao, myProjecto.Pk_Projecto, DataRegisto.Year)
            Dim ErroNoDocumento As String = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Alimentacao, 0, DataRegisto.Year, myTotalValor, classEconomica, DataRegisto, idFolio)
            If Not ErroNoDocumento = "" Then
                MyMsg.W(ErroNoDocumento)
                Exit Sub
            End If

            Try
                myEncargo = sContab.GravaDocumentoEspecie(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Alimentacao, DataRegisto.Year, myTotalValor, classEconomica, _
                                                            0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
            Catch ex As Exception
                MyMsg.W(ex.Message)
                Exit Sub
            End Try

            ' A Nothing result from the posting service also stops the save.
            If myEncargo Is Nothing Then
                MyMsg.W("Não é possivel guardar este documento!")
                Exit Sub
            End If
        End If
        ' When there was no posting, myEncargo is still Nothing here, and the document number
        ' typed in txtNDoc is passed as text.
        Dim myLista As List(Of Integer) = sTFormando.SaveDocumentoAlimentacaoEspecie(myFkRubrica, myProjecto.Pk_Projecto, idMEFF,
                                                        myDt, myEncargo, myTotalValor, myDataInicio, myDataFim, _
                                                        myProjecto.AlimentacaoEspecie, myTotalRefeicoes, myValorPorRef, _
                                                        _DataTableDatasRefeicao, txtNDoc.Text, myInfo)
        Bus.WeakReferenceBus.Instance.Publish(Of Message.DocumentoAlunoSaved)(New Message.DocumentoAlunoSaved(Me.SessionId, myLista))
        mySaveAction.Invoke(myLista)
    End Sub
    ''' <summary>
    ''' Styles the control, restricts the document number to positive integers, and ties the dirty
    ''' warning to the save button for changes anywhere in the control.
    ''' </summary>
    Private Sub J_CriaDocumentoTurmaAlimentacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Style.Styler.ForceApply(Me)
        txtNDoc.Validator = Utils.PositiveInteger
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub
End Class
