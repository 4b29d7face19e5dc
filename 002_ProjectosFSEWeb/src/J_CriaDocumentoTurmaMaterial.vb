' Lists a course's students with their ASE bracket and rate in a grid, lets the user type an
' amount per student, and saves those amounts as study-material documents. PopulateForm must run
' first, because it stores the project, rubric, dates, course and save callback that loading and
' saving read later. The save button checks the economic classification and then opens a dialog.
' That dialog's event calls GuardaMaterialEstudo, either posting each amount to the accounting
' service or saving it only locally. The saved ids then go to the message bus and to the caller's
' callback.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web

Public Class J_CriaDocumentoTurmaMaterial
    Inherits MilaLia.Core.Web.UserControlBase

    ''' <summary>
    ''' Callback given to PopulateForm and invoked with the ids returned by the save; it stays
    ''' Nothing until PopulateForm has run.
    ''' </summary>
    Private mySaveAction As Action(Of List(Of Integer))
    Private sDocFormando As New ProjectosFSE.DAL.DocumentosFormandoServices
    Private sContab As New ContabilidadeDAL.DAL.FSEService
    ''' <summary>
    ''' Tracks edits to the control and flags the save button when something changes; it is disabled
    ''' while the grid is filled by code.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    Private myProjecto As ProjectosFSE.DAL.Projecto
    Private myFkAccao As Integer
    Private myFkRubrica As Integer
    Private myDataInicio As Date
    Private myDataFim As Date
    Private sTFormando As ProjectosFSE.DAL.DocumentosFormandoServices
    Private _DataTableDatasRefeicao As List(Of ProjectosFSE.Dto.DatasRefeicaoView)

    ''' <summary>
    ''' Filled only on the no-accounting path and passed unchanged to
    ''' SaveDocumentosMaterialDeEstudo; the other paths send whatever value it already holds.
    ''' </summary>
    Private myInfo As ProjectosFSE.DAL.DocumentosFormandoServices.InfoComplementarDocGeral = Nothing

    ''' <summary>
    ''' Changes only the rubric used when saving; the grid is not reloaded.
    ''' </summary>
    Public Sub SetRubrica(ByVal Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub

    Public Sub PopulateForm(ByVal Fk_Rubrica As Integer, ByVal dataInicio As Date, ByVal dataFim As Date, ByVal Fk_Accao As Integer, ByVal saveAction As Action(Of List(Of Integer)), ByVal incluirNaoFinanciados As Boolean)
        Style.Styler.ForceApply(Me)

        ' Warnings are switched off during the programmatic fill so that loading rows does not
        ' mark the form dirty, and switched back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.mySaveAction = saveAction

        ' The active session project supplies the measure, bracket rates and key used both when
        ' loading rows and when saving.
        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim
        myFkAccao = Fk_Accao

        PreencheAlunosTurma(incluirNaoFinanciados)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Public Sub PreencheAlunosTurma(ByVal incluirNaoFinanciados As Boolean)
        ' Reads myFkAccao and myProjecto, so PopulateForm (or equivalent field setup) must have
        ' run before a direct call.
        Dim LstFormando = (New FormandosServices).GetFormandosDoCurso(myFkAccao, incluirNaoFinanciados)
        Dim formandos = LstFormando.Select(Function(x) x.idFormando).ToList()

        Dim sDocumentosFormando As New DocumentosFormandoServices
        Dim lFormandos = sDocumentosFormando.GetLigacaoAlunoProjectoTurma(formandos, myProjecto.Pk_Projecto).GetList()

        DGMaterialEstudo.Clear()

        For Each Formando In LstFormando
            ' The empty Then branch skips a student when the project's measure is 1 and the
            ' enrolment situation is anything but 1; otherwise the row is added.
            If myProjecto.Fk_Medida = 1 AndAlso Formando.ID_SitucaoMatricula <> 1 Then
            Else
                Dim NomeReduzido As String = UtilService.DaNomeReduzido(Formando.NumeroProcesso)

                ' Matches on both student and course, since the link list is fetched for all
                ' listed students across the project.
                Dim IDFF = lFormandos.Find(Function(x) x.Fk_Formando = Formando.idFormando And x.Fk_Accao = myFkAccao)

                Dim Taxa As Double = 0
                Dim Escalao As String = Nothing

                ' With no link found, the bracket stays Nothing and the rate 0. A bracket ending
                ' in a, b or c (any case), e.g. "1b", picks TaxaEscalaoB; any other ending also
                ' leaves 0.
                If Not IDFF Is Nothing Then
                    Escalao = IDFF.EscalaoASE
                    If IDFF.EscalaoASE.ToUpper.EndsWith("A") Then Taxa = myProjecto.TaxaEscalaoA
                    If IDFF.EscalaoASE.ToUpper.EndsWith("B") Then Taxa = myProjecto.TaxaEscalaoB
                    If IDFF.EscalaoASE.ToUpper.EndsWith("C") Then Taxa = myProjecto.TaxaEscalaoC
                End If
                DGMaterialEstudo.Rows.Add(New Object() {NomeReduzido, Formando.NomeFormando, Escalao, Taxa})
                ' The student record kept on the row is what the save loop reads back to get the
                ' student id.
                DGMaterialEstudo.LastRow.Tag = Formando

            End If

        Next
        DGMaterialEstudo.Sort(Me.dgtNome, System.ComponentModel.ListSortDirection.Ascending)
        ' Recomputed after the sort so the label matches the freshly loaded grid.
        FillTotal()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' Uses the start date's year; a project with no classification for the material document
        ' type cannot save at all.
        If ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, myProjecto.Pk_Projecto, myDataInicio.Year) = "" Then
            MyMsg.W("Para poder adicionar um documento de bolsa de material, tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Exit Sub
        End If

        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            ' With accounting enabled, one answer leads to choosing a cost centre and posting, the
            ' other to choosing a MEFF and saving locally only.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos, AddressOf ValidaMEFF)
        Else
            ValidaMEFFSemContabilidade()
        End If
    End Sub

    Private Sub ValidaMEFF()
        Dim f As New J_EscolheMEFFParaGuardar
        f.PopulateForm()
        ' The handler is attached before ShowDialog, so saving happens only if the dialog raises
        ' its event.
        AddHandler f.MeffEscolhido, AddressOf GuardaNormal
        f.ShowDialog()
    End Sub

    Private Sub ValidaCentroCustos()
        Dim f As New JNewEscolheCentroDeCustos
        f.PopulateForm()
        AddHandler f.CentroCustosSelecionado, AddressOf GuardaGestContEsc
        f.ShowDialog()
    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim f As New J_EscolheMEFFParaGuardarSemContabilidade
        f.PopulateForm()
        AddHandler f.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        f.ShowDialog()
    End Sub

    Private Sub GuardaNormalSemContabilidade(ByVal info As ProjectosFSE.DAL.DocumentosFormandoServices.InfoComplementarDocGeral)
        myInfo = info
        GuardaMaterialEstudo(info.IdMEFF, False, 0, Nothing, 0)
    End Sub

    Private Sub GuardaGestContEsc(ByVal idCentroCustos As Integer, ByVal DataRegisto As Date, ByVal idMEFF As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer)
        ' Only this path passes a register date; the others leave it at the Date default, and only
        ' this path asks for posting.
        GuardaMaterialEstudo(idMEFF, True, idCentroCustos, dAnalitica, idFolio, DataRegisto)
    End Sub

    Private Sub GuardaNormal(ByVal idMEFF As Integer)
        GuardaMaterialEstudo(idMEFF, False, 0, Nothing, 0)
    End Sub

    Private Sub DGMaterialEstudo_CellValueChanged(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGMaterialEstudo.CellValueChanged
        If DGMaterialEstudo.CurrentRow IsNot Nothing Then
            Dim drVal As Gizmox.WebGUI.Forms.DataGridViewRow = DGMaterialEstudo.Rows(e.RowIndex)
            ' A non-numeric total is reset to 0 before the sum is taken, so FillTotal always
            ' parses numbers.
            If Not IsNumeric(drVal.Cells(dgtTotal.Index).Value) Then
                drVal.Cells(dgtTotal.Index).Value = 0
                MyMsg.W("Só pode introduzir valores numéricos!")
            End If
            FillTotal()
        End If
    End Sub

    Private Sub GuardaMaterialEstudo(ByVal idMEFF As Integer, ByVal GuardaGestContEsc As Boolean, ByVal idCentroCustos As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer, Optional ByVal DataRegisto As Date = Nothing)
        Dim dt As New DataTable
        dt.Columns.Add("Pk_Aluno", GetType(Integer))
        dt.Columns.Add("Total", GetType(Double))
        dt.Columns.Add("NDoc", GetType(Integer))
        dt.Columns.Add("DataRegisto", GetType(String))
        dt.Columns.Add("DataFactura", GetType(String))
        dt.Columns.Add("ID", GetType(Integer))
        dt.AcceptChanges()

        Dim ln As List(Of Integer)
        Dim falhou As Boolean = False

        For Each DRAsiduidade As Gizmox.WebGUI.Forms.DataGridViewRow In DGMaterialEstudo.Rows()
            Dim f = CType(DRAsiduidade.Tag, ProjectosFSE.Dto.DadosFormandoAccao)
            ' Rows whose total parses to 0 are skipped entirely, producing no document and no
            ' accounting entry.
            Dim TOTAL As Decimal = UtilService.CDoublePontosParaVirgula(CStr(DRAsiduidade.Cells(dgtTotal.Index).Value))

            If TOTAL <> 0 Then
                Dim NDoc As Integer = 0
                Dim DataRegisto1, DataFactura1 As Date

                Dim idEncargoContEsc As Integer

                If GuardaGestContEsc AndAlso ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
                    Dim valor = TOTAL

                    ' The student entity is loaded to get the pupil key that the accounting
                    ' document requires.
                    Dim ff = ProjectosFSE.Domain.Factorys.FormandoFactory.GetById(f.idFormando)
                    ' GESTAO CONTAS ESCOLARES
                    Dim cEconomica As String = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Material, myProjecto.Pk_Projecto, DataRegisto.Year)
                    Dim ano = DataRegisto.Year

                    Dim erros = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsas,
                                                               0,
                                                               DataRegisto.Year,
                                                               valor,
                                                               cEconomica,
                                                               DataRegisto, idFolio)

                    ' Any validation or posting error stops the loop. The rows already posted
                    ' are still saved locally.
                    If erros <> "" Then
                        MyMsg.W(erros)
                        falhou = True
                        Exit For
                    End If
                    Dim DTOEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo
                    Try
                        DTOEncargo = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsas,
                                                            ff.Fk_Aluno.Value,
                                                            DataRegisto.Year,
                                                            valor,
                                                            cEconomica, 0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
                    Catch ex As Exception
                        MyMsg.W(ex.Message)
                        falhou = True
                        Exit For
                    End Try

                    ' Number, register and invoice dates and encargo key come from the posted
                    ' document; on the local-only path they stay 0 and default dates.
                    NDoc = DTOEncargo.Numero_RDF
                    DataRegisto1 = CDate(DTOEncargo.Data_RDF)
                    DataFactura1 = CDate(DTOEncargo.Data_Fatura)
                    idEncargoContEsc = DTOEncargo.PK_Encargo
                End If
                dt.Rows.Add(New Object() {f.idFormando, UtilService.CDoublePontosParaVirgula(CStr(DRAsiduidade.Cells(3).Value)), NDoc, DataRegisto1, DataFactura1, idEncargoContEsc})
                dt.AcceptChanges()
            End If

        Next

        ' A failure before any row was collected saves nothing; with no failure an empty table
        ' still goes to the save.
        If falhou AndAlso dt.Rows.Count = 0 Then Exit Sub

        ln = Me.sDocFormando.SaveDocumentosMaterialDeEstudo(myFkRubrica, myProjecto.Pk_Projecto, idMEFF, CStr(myDataInicio), CStr(myDataFim), dt, GuardaGestContEsc, myInfo)

        ' Other listeners get the saved ids with this session id before the caller's callback
        ' receives the same list.
        MilaLia.Core.Bus.WeakReferenceBus.Instance().Publish(New Message.DocumentoAlunoSaved(Me.SessionId, ln))

        mySaveAction.Invoke(ln)
    End Sub

    Private Sub J_CriaDocumentoTurmaMaterial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Style.Styler.ForceApply(Me)

        ' The save button is the control flagged when any child of this control is edited.
        dirtyWarning.SetWarningControl(btnGuardar)

        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

    Private Sub FillTotal()
        Dim totalF As Double = 0.0
        For Each drM As Gizmox.WebGUI.Forms.DataGridViewRow In DGMaterialEstudo.Rows()
            totalF += UtilService.CDoublePontosParaVirgula(CStr(drM.Cells(dgtTotal.Index).Value))
        Next

        ' Example: cells 10.5 and 4.25 give "Total: 14.75", rounded to two decimals and formatted
        ' with the current culture.
        Me.lbltotal.Text = "Total: " & Math.Round(totalF, 2).ToString()
    End Sub
End Class
