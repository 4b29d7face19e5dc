' Collects an accommodation amount for each trainee of an action and saves them as accommodation
' documents, optionally recording them in the accounting program first. PopulateForm stores the
' project, rubric, period, action and in-kind flag in fields and fills the grid, with each row's
' Tag holding its trainee DTO. The save button checks for an economic classification, then opens a
' dialog whose event calls GuardaAlojamento, with or without accounting data. GuardaAlojamento
' either writes one document per trainee or hands off to GuardaAlojamentoEspecie, which writes one
' combined in-kind document. Both paths publish the saved IDs on the bus and pass them to the
' caller's callback.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Web.Style
Imports ContabilidadeDAL.DAL
Imports ProjectosFSE.DAL

Public Class J_CriaDocumentoTurmaAlojamento

    ''' <summary>
    ''' Caller's callback, invoked with the IDs returned by either save path, and only after a save
    ''' has gone through.
    ''' </summary>
    Dim mySaveAction As Action(Of List(Of Integer))
    Dim sDocFormando As New DocumentosFormandoServices
    Dim sContab As New FSEService
    Dim dirtyWarning As New WarningOnDirty
    Dim myProjecto As Projecto
    Dim myFkAccao As Integer
    Dim myFkRubrica As Integer
    Dim myDataInicio As Date
    Dim myDataFim As Date
    Dim alojamentoEspecie As Boolean
    Dim sTFormando As DocumentosFormandoServices


    Dim _DataTableDatasRefeicao As List(Of Dto.DatasRefeicaoView)

    ''' <summary>
    ''' Set only by the no-accounting MEFF dialog and passed to both save methods, so it stays
    ''' Nothing unless that path has run.
    ''' </summary>
    Private myInfo As DocumentosFormandoServices.InfoComplementarDocGeral = Nothing


    ''' <summary>
    ''' Changes only the rubric that later saves use; the grid is not reloaded.
    ''' </summary>
    Public Sub SetRubrica(Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub

    Public Sub PopulateForm(Fk_Rubrica As Integer, dataInicio As Date, dataFim As Date, Fk_Accao As Integer, especie As Boolean, saveAction As Action(Of List(Of Integer)), incluirNaoFinanciados As Boolean)
        Styler.ForceApply(Me)
        ' Dirty warnings are off while the fields and grid are filled and are turned back on at
        ' the end, so the programmatic fill happens with warnings disabled.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        mySaveAction = saveAction

        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim
        myFkAccao = Fk_Accao
        alojamentoEspecie = especie
        ' The panel is visible only in in-kind mode when the accounting integration is absent.
        PASemGestRec.Visible = alojamentoEspecie And Not ApplicationHelper.GetFromApplication.TemInovarContabilidade
        PreencheAlunosTurma(incluirNaoFinanciados)

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    ''' <summary>
    ''' The flag changes and the panel visibility follows the same rule as in PopulateForm.
    ''' </summary>
    Public Sub EspecieChanged(state As Boolean)
        alojamentoEspecie = state
        PASemGestRec.Visible = alojamentoEspecie And Not ApplicationHelper.GetFromApplication.TemInovarContabilidade
    End Sub

    Public Sub PreencheAlunosTurma(incluirNaoFinanciados As Boolean)
        Dim sFormando As New FormandosServices
        Dim alunosTurma As List(Of Dto.DadosFormandoAccao)

        ' Replaces any previous rows, so calling this again with a different incluirNaoFinanciados
        ' reloads the list.
        alunosTurma = sFormando.GetFormandosDoCurso(myFkAccao, incluirNaoFinanciados)
        DGTurmaAlojamento.Clear()

        For Each item In alunosTurma
            ' When the project's Fk_Medida is 1, only trainees whose ID_SitucaoMatricula is 1 are
            ' listed; otherwise every returned trainee gets a row.
            If myProjecto.Fk_Medida = 1 And item.ID_SitucaoMatricula <> 1 Then Continue For
            ' Each row starts with an amount of 0, and rows left at 0 are skipped when saving.
            DGTurmaAlojamento.Rows.Add(item.NumeroProcesso, item.NomeFormando, 0)
            ' The save methods cast this Tag back to DadosFormandoAccao to get idFormando.
            DGTurmaAlojamento.LastRow.Tag = item

        Next

        ' Rows are ordered by the name column, independent of the order the service returns.
        DGTurmaAlojamento.Sort(dgtAlojamentoNome, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub DGTurmaAlojamento_CellEndEdit(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGTurmaAlojamento.CellEndEdit
        If DGTurmaAlojamento.CurrentRow IsNot Nothing Then
            Dim row As DataGridViewRow = DGTurmaAlojamento.Rows(e.RowIndex)
            ' A non-numeric entry is reset to 0 and the total is then recomputed.
            If Not IsNumeric(row.Cells(dgtAlojamentoTotal.Index).Value) Then
                row.Cells(dgtAlojamentoTotal.Index).Value = 0
                MyMsg.W("Só pode introduzir valores numéricos!")
            End If

            ' The label is recomputed over every row, not adjusted by the edited cell; for
            ' example, amounts 10, 0 and 9.456 give a sum of 19.456, which is shown as "Total:
            ' 19.46".
            Dim totalRefeicoes As Double = 0
            For Each dgtRow As DataGridViewRow In DGTurmaAlojamento.Rows
                totalRefeicoes += UtilService.CDoublePontosParaVirgula(dgtRow.Cells(dgtAlojamentoTotal.Index).Value)
            Next
            lbltotal.Text = "Total: " & Math.Round(totalRefeicoes, 2).ToString
        End If
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        ' Saving is refused before any dialog opens when the project has no economic
        ' classification for accommodation in the start date's year.
        If ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Alojamento, myProjecto.Pk_Projecto, myDataInicio.Year) = "" Then
            MyMsg.W("Para poder adicionar um documento de alojamento, tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Exit Sub
        End If
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            ' One answer opens the cost-centre dialog, which leads to an accounting save; the
            ' other opens the MEFF dialog, which saves without accounting.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos, AddressOf ValidaMEFF)
        Else
            ValidaMEFFSemContabilidade()
        End If
    End Sub

    Private Sub ValidaCentroCustos()
        Dim j As New JNewEscolheCentroDeCustos
        j.PopulateForm()
        ' The handler is attached before ShowDialog, so the event that returns the chosen cost
        ' centre, date, MEFF, analytic data and folio reaches GuardaGestContEsc.
        AddHandler j.CentroCustosSelecionado, AddressOf GuardaGestContEsc
        j.ShowDialog()
    End Sub

    Private Sub ValidaMEFF()
        Dim j As New J_EscolheMEFFParaGuardar
        j.PopulateForm()
        AddHandler j.MeffEscolhido, AddressOf GuardaNormal
        j.ShowDialog()
    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim j As New J_EscolheMEFFParaGuardarSemContabilidade
        j.PopulateForm()
        AddHandler j.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        j.ShowDialog()
    End Sub

    Private Sub GuardaNormalSemContabilidade(info As DAL.DocumentosFormandoServices.InfoComplementarDocGeral)
        myInfo = info
        GuardaAlojamento(info.IdMEFF, False, 0, Nothing, 0)
    End Sub

    Private Sub GuardaGestContEsc(idCentroCustos As Integer, DataRegisto As DateTime, idMEFF As Integer, dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, idFolio As Integer)
        ' This is the only caller that passes DataRegisto; the other paths pass False for
        ' accounting, so the default date is never used for a record.
        GuardaAlojamento(idMEFF, True, idCentroCustos, dAnalitica, idFolio, DataRegisto)
    End Sub

    Private Sub GuardaNormal(idMEFF As Integer)
        GuardaAlojamento(idMEFF, False, 0, Nothing, 0)
    End Sub

    ''' <summary>
    ''' The Boolean parameter shadows the handler's name and only asks for accounting writes, which
    ''' also need TemInovarContabilidade to be true.
    ''' </summary>
    Private Sub GuardaAlojamento(idMEFF As Integer, GuardaGestContEsc As Boolean, idCentroCustos As Integer, dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, idFolio As Integer, Optional DataRegisto As Date = Nothing)
        If alojamentoEspecie Then
            GuardaAlojamentoEspecie(GuardaGestContEsc, idCentroCustos, idMEFF, dAnalitica, idFolio, DataRegisto)
            Exit Sub
        End If

        ' This table carries one row per trainee with a non-zero amount to
        ' SaveDocumentosAlojamento; the receipt and date columns are filled only when accounting
        ' was written.
        Dim dt As New DataTable
        dt.Columns.Add("Pk_Aluno", GetType(Integer))
        dt.Columns.Add("Total", GetType(Double))
        dt.Columns.Add("NDoc", GetType(Integer))
        dt.Columns.Add("DataRegisto", GetType(String))
        dt.Columns.Add("DataFactura", GetType(String))
        dt.Columns.Add("ID", GetType(Integer))
        dt.AcceptChanges()

        ' Declared outside the loop, so without accounting each row gets the default date and an
        ' ID of 0.
        Dim DataRegisto_Formando As Date
        Dim DataFactura_Formando As Date
        Dim ID_Formando As Integer

        For Each Dtgrow As DataGridViewRow In DGTurmaAlojamento.Rows
            Dim aluno = CType(Dtgrow.Tag, Dto.DadosFormandoAccao)
            Dim valor = UtilService.CDoublePontosParaVirgula(Dtgrow.Cells(dgtAlojamentoTotal.Index).Value)

            If valor = 0 Then Continue For


            Dim fA = Domain.Factorys.FormandoFactory.GetById(aluno.idFormando)
            Dim NumRecibo = 0
            ' Accounting records are written one trainee at a time, before the local save. If a
            ' later row fails validation or saving, the rows already recorded are still saved
            ' locally.
            If GuardaGestContEsc AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
                Dim Ano As Integer = DataRegisto.Year
                Dim ClassificacaoEconomica As String
                ClassificacaoEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Alojamento, myProjecto.Pk_Projecto, DataRegisto.Year)
                ' Each trainee's amount is validated separately, using the year of the
                ' registration date.
                Dim mensagem = sContab.VerificaDadosInvalidos(FSEService.TipoDocumentoFSE.Alojamento, 0, DataRegisto.Year, valor, ClassificacaoEconomica, DataRegisto, idFolio)
                If mensagem <> "" Then
                    MyMsg.W(mensagem)
                    ' If the first kept row fails, nothing is saved and the callback is not
                    ' invoked.
                    If dt.Rows.Count = 0 Then Exit Sub
                    Exit For
                End If

                Dim GE As ContabilidadeDAL.DALDTOs.DTOEncargo
                Try
                    GE = sContab.GravaDocumento(FSEService.TipoDocumentoFSE.Alojamento, fA.Fk_Aluno, DataRegisto.Year, valor, ClassificacaoEconomica, 0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
                Catch ex As Exception
                    MyMsg.W(ex.Message)
                    If dt.Rows.Count = 0 Then Exit Sub
                    Exit For
                End Try

                ' The receipt number, dates and charge key returned by accounting are copied into
                ' this trainee's row.
                NumRecibo = GE.Numero_RDF
                DataRegisto_Formando = GE.Data_RDF
                DataFactura_Formando = GE.Data_Fatura
                ID_Formando = GE.PK_Encargo
            End If

            ' The stored Total is read from cell index 2, while the zero check above reads the
            ' dgtAlojamentoTotal column.
            dt.Rows.Add(aluno.idFormando, UtilService.CDoublePontosParaVirgula(Dtgrow.Cells(2).Value), NumRecibo, DataRegisto_Formando, DataFactura_Formando, ID_Formando)
            dt.AcceptChanges()

        Next

        ' Reached when every amount is 0, or when accounting failed on the first row.
        If dt.Rows.Count = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher os dados do documento!")
            Exit Sub
        End If

        Dim result = sDocFormando.SaveDocumentosAlojamento(myFkRubrica, myProjecto.Pk_Projecto, idMEFF, myDataInicio, myDataFim, dt, GuardaGestContEsc, myInfo)
        ' The bus message and the callback both receive the same list of saved IDs.
        Bus.WeakReferenceBus.Instance.Publish(New Web.Message.DocumentoAlunoSaved(SessionId, result))
        mySaveAction.Invoke(result)
    End Sub

    ''' <summary>
    ''' In in-kind mode, the non-zero amounts are summed into a single accounting charge; for
    ''' example, amounts 50, 0 and 30 give two table rows and one charge of 80.
    ''' </summary>
    Private Sub GuardaAlojamentoEspecie(GuardaGestContEsc As Boolean, idCentroCustos As Integer, idMEFF As Integer, dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, idFolio As Integer, Optional DataRegisto As Date = Nothing)
        Dim dt As New DataTable
        dt.Columns.Add("Pk_Aluno", GetType(Integer))
        dt.Columns.Add("Total", GetType(Double))
        dt.AcceptChanges()

        Dim valorTotal As Double = 0
        For Each Dtgrow As DataGridViewRow In DGTurmaAlojamento.Rows
            Dim aluno = CType(Dtgrow.Tag, Dto.DadosFormandoAccao)
            Dim valor = UtilService.CDoublePontosParaVirgula(Dtgrow.Cells(dgtAlojamentoTotal.Index).Value)

            If valor = 0 Then Continue For

            valorTotal += valor

            dt.Rows.Add(aluno.idFormando, UtilService.CDoublePontosParaVirgula(Dtgrow.Cells(2).Value))
            dt.AcceptChanges()
        Next

        ' Saving requires the summed amount to be non-zero; otherwise only a warning is shown.
        If valorTotal = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher pelo menos um registo do documento!")
            Exit Sub
        End If

        ' Stays Nothing when accounting is not written and is passed on that way to the save.
        Dim GE As ContabilidadeDAL.DALDTOs.DTOEncargo = Nothing
        If GuardaGestContEsc AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            Dim ClassificacaoEconomica As String
            ClassificacaoEconomica = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Alojamento, myProjecto.Pk_Projecto, DataRegisto.Year)

            Dim Ano As Integer = DataRegisto.Year
            Dim mensagem = sContab.VerificaDadosInvalidos(FSEService.TipoDocumentoFSE.Alojamento_Especie, 0, DataRegisto.Year, valorTotal, ClassificacaoEconomica, DataRegisto, idFolio)
            If mensagem <> "" Then
                MyMsg.W(mensagem)
                Exit Sub
            End If

            Try
                GE = sContab.GravaDocumentoEspecie(FSEService.TipoDocumentoFSE.Alojamento, DataRegisto.Year, valorTotal, ClassificacaoEconomica, 0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
            Catch ex As Exception
                MyMsg.W(ex.Message)
                Exit Sub
            End Try
            ' A missing result is treated like a failure, and nothing is saved locally.
            If GE Is Nothing Then
                MyMsg.W("Não é possivel guardar este documento!")
                Exit Sub
            End If
        End If
        ' valorTotal is passed in two argument positions, along with the typed document number and
        ' the project's in-kind setting.
        Dim result = sDocFormando.SaveDocumentoAlojamentoEspecie(myFkRubrica, myProjecto.Pk_Projecto, idMEFF, dt, GE, valorTotal, myDataInicio, myDataFim, myProjecto.AlojamentoEspecie, valorTotal, txtNDoc.Text, myInfo)
        Bus.WeakReferenceBus.Instance.Publish(New Web.Message.DocumentoAlunoSaved(SessionId, result))
        mySaveAction.Invoke(result)
    End Sub

    Private Sub J_CriaDocumentoTurmaAlojamento_Load(sender As Object, e As EventArgs) Handles Me.Load
        Styler.ForceApply(Me)
        ' The save button is registered as the control the dirty warning targets, and every
        ' control on the form is watched for changes.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
