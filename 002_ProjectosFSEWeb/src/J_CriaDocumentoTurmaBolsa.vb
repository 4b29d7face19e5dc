' Shows a grid for building training allowance (bolsa) documents for the students of one course,
' and saves them. PopulateForm stores the context and fills the grid. Editing a cell recalculates
' that row's hourly value and total from the IAS of the start year, then refreshes the grand
' total. Saving checks the IAS and the economic classification, then picks a path through dialogs:
' with or without posting to accounting. GuardaBolsa collects the rows with a non-zero total,
' saves them and notifies subscribers and the caller's callback.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.Web.Message

Public Class J_CriaDocumentoTurmaBolsa
    Inherits MilaLia.Core.Web.UserControlBase
    ''' <summary>
    ''' Callback given by the caller in PopulateForm and invoked with the saved document ids after a
    ''' successful save.
    ''' </summary>
    Private mySaveAction As Action(Of List(Of Integer))
    Private sDocFormando As New DAL.DocumentosFormandoServices
    Private sContab As New ContabilidadeDAL.DAL.FSEService
    Private dirtyWarning As New WarningOnDirty
    Private myProjecto As DAL.Projecto
    Private myFkAccao As Integer
    Private myFkRubrica As Integer
    Private myDataInicio As Date
    Private myDataFim As Date
    ''' <summary>
    ''' Set only on the path without accounting, and passed to SaveDocumentosBolsa on every path, so
    ''' other paths send whatever value it last held.
    ''' </summary>
    Private myInfo As DAL.DocumentosFormandoServices.InfoComplementarDocGeral = Nothing

    ''' <summary>
    ''' Overrides the rubrica given to PopulateForm, which GuardaBolsa later passes to
    ''' SaveDocumentosBolsa.
    ''' </summary>
    Sub SetRubrica(ByVal Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub

    Sub PopulateForm(ByVal Fk_Rubrica As Integer, ByVal dataInicio As Date, ByVal dataFim As Date, ByVal Fk_Accao As Integer, ByVal saveAction As Action(Of List(Of Integer)), ByVal incluirNaoFinanciados As Boolean)
        Styler.ForceApply(Me)
        ' Dirty tracking is off while the grid is filled, so loading rows does not mark the form
        ' as changed; it is turned back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        mySaveAction = saveAction
        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim

        myFkAccao = Fk_Accao
        ' The FCT hours button appears only for projects with measure 1 and when the application
        ' has TemProfissional.
        btCarregarHoras.Visible = myProjecto.Fk_Medida = 1 AndAlso ApplicationHelper.GetFromApplication.TemProfissional

        PreencheAlunosTurma(incluirNaoFinanciados)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Sub PreencheAlunosTurma(ByVal incluirNaoFinanciados As Boolean)
        Dim lst As List(Of Dto.DadosFormandoAccao) = New DAL.FormandosServices().GetFormandosDoCurso(myFkAccao, incluirNaoFinanciados)
        ' The change handler is detached while rows are cleared and added, so filling the grid
        ' triggers no recalculation. Removing before adding also keeps it attached only once when
        ' this method is called again.
        RemoveHandler DGBolsa.CellValueChanged, AddressOf DGBolsa_CellValueChanged
        DGBolsa.Clear()

        For Each f As Dto.DadosFormandoAccao In lst
            ' For measure 1 projects, only students whose enrolment status id is 1 are listed;
            ' others are skipped.
            If myProjecto.Fk_Medida = 1 And f.ID_SitucaoMatricula <> 1 Then Continue For
            Dim Nproc As String = DAL.UtilService.DaNomeReduzido(f.NumeroProcesso)
            ' New rows start with 7 in the third cell and zeros in the last three; the student DTO
            ' goes in the row Tag for the save and FCT steps.
            DGBolsa.Rows.Add(Nproc, f.NomeFormando, 7, 0, 0, 0)
            DGBolsa.LastRow.Tag = f
        Next

        DGBolsa.Sort(dgtNomeBolsa, System.ComponentModel.ListSortDirection.Ascending)
        AddHandler DGBolsa.CellValueChanged, AddressOf DGBolsa_CellValueChanged
        FillTotal()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Every row is recalculated before the checks, so totals match the current IAS even if
        ' cells were never edited.
        For Each r As DataGridViewRow In DGBolsa.Rows
            CalculaLinha(r.Index)
        Next

        Dim ias As Double = DAL.DocumentosServices.GetIAS(myDataInicio.Year)
        If ias = 0 Then
            MyMsg.W("O valor do IAS não está configurado, para isso deve aceder às configurações no menu Diversos.")
            Exit Sub
        End If

        Dim ClassificacaoEconomica = DAL.ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Bolsa, myProjecto.Pk_Projecto, myDataInicio.Year)
        If ClassificacaoEconomica = "" Then
            MyMsg.W("Para poder adicionar um documento de bolsa, tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Exit Sub
        End If

        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then
            ' Yes leads to choosing a cost centre and posting to accounting; No leads to choosing
            ' the MEFF only.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos, AddressOf ValidaMEFF)
        Else
            ValidaMEFFSemContabilidade()
        End If
    End Sub

    Private Sub ValidaCentroCustos()
        Dim f As New JNewEscolheCentroDeCustos
        f.PopulateForm()
        AddHandler f.CentroCustosSelecionado, AddressOf GuardaGestContEsc
        f.ShowDialog()
    End Sub

    Private Sub ValidaMEFF()
        Dim f As New J_EscolheMEFFParaGuardar
        f.PopulateForm()
        AddHandler f.MeffEscolhido, AddressOf GuardaNormal
        f.ShowDialog()
    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim F As New J_EscolheMEFFParaGuardarSemContabilidade
        F.PopulateForm()
        AddHandler F.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        F.ShowDialog()
    End Sub

    Private Sub GuardaNormalSemContabilidade(info As DAL.DocumentosFormandoServices.InfoComplementarDocGeral)
        myInfo = info
        GuardaBolsa(info.IdMEFF, False, 0, Nothing, 0)
    End Sub


    Private Sub GuardaGestContEsc(ByVal idCentroCustos As Integer, ByVal DataRegisto As Date, ByVal idMEFF As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer)
        GuardaBolsa(idMEFF, True, idCentroCustos, dAnalitica, idFolio, DataRegisto)
    End Sub

    Private Sub GuardaNormal(ByVal idMEFF As Integer)
        GuardaBolsa(idMEFF, False, 0, Nothing, 0)
    End Sub

    ''' <summary>
    ''' DataRegisto is supplied only by the accounting path; the other paths leave it at its
    ''' default.
    ''' </summary>
    Private Sub GuardaBolsa(ByVal idMEFF As Integer, ByVal GuardaNoGestContEsc As Boolean, ByVal idCentroCustos As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer, Optional ByVal DataRegisto As Date = Nothing)
        Dim dt As New DataTable

        dt.Columns.Add("Pk_Aluno", GetType(Integer))
        dt.Columns.Add("MediaHorasDia", GetType(Double))
        dt.Columns.Add("HorasFormacao", GetType(Double))
        dt.Columns.Add("Total", GetType(Double))
        dt.Columns.Add("NDoc", GetType(Integer))
        dt.Columns.Add("DataRegisto", GetType(String))
        dt.Columns.Add("DataFactura", GetType(String))
        dt.Columns.Add("ID", GetType(Integer))
        dt.AcceptChanges()

        For Each r As DataGridViewRow In DGBolsa.Rows
            Dim dr As DTO.DadosFormandoAccao = r.Tag
            Dim valorTotal As Decimal = DAL.UtilService.CDoublePontosParaVirgula(r.Cells(dgtTotal.Index).Value)
            ' Rows with a zero total produce no document.
            If valorTotal = 0 Then Continue For

            ' Without accounting, these stay at their defaults: 0 for the numbers and the default
            ' Date for both dates.
            Dim nDoc As Integer = 0
            Dim DataRDF As Date
            Dim DataFactura As Date
            Dim PK_Encargo As Integer

            ' Each student is posted to accounting inside the loop. If a later student fails, the
            ' students already posted are still saved locally by SaveDocumentosBolsa.
            If GuardaNoGestContEsc AndAlso ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
                Dim formando As Domain.DAL.Formando = Domain.Factorys.FormandoFactory.GetById(dr.idFormando)
                Dim ClassificacaoEconomica = DAL.ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Bolsa, myProjecto.Pk_Projecto, DataRegisto.Year)
                Dim anoAplicacao = DataRegisto.Year

                Dim dadosInvalidos = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsa, 0, DataRegisto.Year, CType(valorTotal, Double), ClassificacaoEconomica, DataRegisto, idFolio)
                If dadosInvalidos <> "" Then
                    MyMsg.W(dadosInvalidos)
                    ' If no student has been added yet, nothing is saved. Otherwise the loop stops
                    ' and the students collected so far are still saved below.
                    If dt.Rows.Count = 0 Then Exit Sub
                    Exit For
                End If

                Dim dtoencargo As ContabilidadeDAL.DALDTOs.DTOEncargo
                Try
                    dtoencargo = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Bolsa, formando.Fk_Aluno.Value, DataRegisto.Year, CType(valorTotal, Double), ClassificacaoEconomica, 0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
                Catch ex As Exception
                    MyMsg.W(ex.Message)
                    If dt.Rows.Count = 0 Then Exit Sub
                    Exit For
                End Try

                nDoc = dtoencargo.Numero_RDF
                DataRDF = dtoencargo.Data_RDF
                DataFactura = dtoencargo.Data_Fatura
                PK_Encargo = dtoencargo.PK_Encargo
            End If

            ' The date values are stored in string columns, so they are converted on insert.
            dt.Rows.Add(dr.idFormando, DAL.UtilService.CDoublePontosParaVirgula(r.Cells(dgtMedia.Index).Value), DAL.UtilService.CDoublePontosParaVirgula(r.Cells(dgtHForm.Index).Value), valorTotal, nDoc, DataRDF, DataFactura, PK_Encargo)
            dt.AcceptChanges()
        Next
        ' Reached when every total was zero.
        If dt.Rows.Count = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher os dados do documento!")
            Exit Sub
        End If

        Dim lista As List(Of Integer) = sDocFormando.SaveDocumentosBolsa(myFkRubrica, myProjecto.Pk_Projecto, idMEFF, myDataInicio, myDataFim, dt, GuardaNoGestContEsc, myInfo)
        ' Subscribers on the bus are told first with this session's id and the saved ids, then the
        ' caller's callback runs.
        WeakReferenceBus.Instance().Publish(Of DocumentoAlunoSaved)(New DocumentoAlunoSaved(SessionId, lista))
        mySaveAction.Invoke(lista)
    End Sub

    Private Sub J_CriaDocumentoTurmaBolsa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Styler.ForceApply(Me)
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub DGBolsa_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        ' Cells that UI.DataGrids.SkipCellClick flags are ignored.
        If UI.DataGrids.SkipCellClick(DGBolsa, e) Then Exit Sub

        CalculaLinha(e.RowIndex)
        FillTotal()
    End Sub

    ''' <summary>
    ''' Computes the hourly value as yearly IAS divided by yearly hours: 12 times IAS over 52 weeks
    ''' of 5 days at the row's daily average. With an IAS of 500 and an average of 7, that is 6000 /
    ''' 1820 = 3.2967, shown as 3.30. The total uses the unrounded value: 10 training hours gives
    ''' 32.97.
    ''' </summary>
    Private Sub CalculaLinha(ByVal rIndex As Integer)
        Dim ias As Double = DAL.DocumentosServices.GetIAS(myDataInicio.Year)
        Dim horasFormacao As Decimal = DAL.UtilService.CDoublePontosParaVirgula(DGBolsa.Rows(rIndex).Cells(dgtHForm.Index).Value)
        Dim MediaHorasDias As Decimal = DAL.UtilService.CDoublePontosParaVirgula(DGBolsa.Rows(rIndex).Cells(dgtMedia.Index).Value)

        ' Writing the result cells would raise CellValueChanged again, so the handler is detached;
        ' both exits below reattach it.
        RemoveHandler DGBolsa.CellValueChanged, AddressOf DGBolsa_CellValueChanged
        Dim ias12 = ias * 12
        Dim horasSemana = 5 * MediaHorasDias
        Dim horasAno As Decimal = 52 * horasSemana
        Dim ValorHora As Double = ias12 / horasAno
        ' A zero daily average gives zero yearly hours, so the division result is replaced with 0.
        If horasAno = 0 Then ValorHora = 0

        DGBolsa.Rows(rIndex).Cells(dgtValorHora.Index).Value = Math.Round(ValorHora, 2)

        ' With no training hours, the total is forced to 0, which makes GuardaBolsa skip the row.
        If horasFormacao = 0 Then
            DGBolsa.Rows(rIndex).Cells(dgtTotal.Index).Value = 0
            AddHandler DGBolsa.CellValueChanged, AddressOf DGBolsa_CellValueChanged
            Exit Sub
        End If

        Dim Total = Math.Round(ValorHora * CType(horasFormacao, Double), 2)
        DGBolsa.Rows(rIndex).Cells(dgtTotal.Index).Value = Total
        AddHandler DGBolsa.CellValueChanged, AddressOf DGBolsa_CellValueChanged
    End Sub

    ''' <summary>
    ''' Adds up the total column of every row and shows it rounded to 2 decimals. It runs after each
    ''' cell edit and after the grid is filled.
    ''' </summary>
    Private Sub FillTotal()
        Dim total As Double = 0

        For Each r As DataGridViewRow In DGBolsa.Rows

            total = total + DAL.UtilService.CDoublePontosParaVirgula(r.Cells(dgtTotal.Index).Value)
        Next

        lbltotal.Text = "Total: " & Math.Round(total, 2).ToString
    End Sub

    ''' <summary>
    ''' For each student, sums the FCT hours and days recorded for their class between the start and
    ''' end dates, and sets the daily average to the rounded-up hours per day. For example, 45 hours
    ''' over 6 days gives 7.5, so 8. The handler is attached, so each write recalculates the row and
    ''' the grand total.
    ''' </summary>
    Private Sub btCarregarHoras_Click(sender As Object, e As EventArgs) Handles btCarregarHoras.Click
        Dim myAcc As DAL.Accao
        Dim valores As List(Of Tuple(Of String, Double, Integer))
        Dim myFormando As Domain.DAL.Formando
        Try

            For Each r As DataGridViewRow In DGBolsa.Rows
                myFormando = Domain.Factorys.FormandoFactory.GetById(CType(r.Tag, DTO.DadosFormandoAccao).idFormando)
                myAcc = New DAL.AccoesServices().GetAccaoDoAlunoProj(myFormando.Id, myProjecto.Pk_Projecto)

                valores = New InovarProfissionalDAL.DAL.FCTService().DaTotalHorasDiasFrequentadasFCTAluno(myFormando.Fk_Aluno.Value, New List(Of Integer) From {myAcc.Fk_Turma}, myDataInicio, myDataFim, 0)
                Dim totalDias As Integer = valores.Sum(Function(x) x.Item3)
                Dim totalHoras As Double = valores.Sum(Function(x) x.Item2)
                ' Students with no FCT days keep their current average.
                If totalDias = 0 Then Continue For
                r.Cells(dgtMedia.Index).Value = Math.Ceiling(totalHoras / totalDias)
            Next
        Catch
            MyMsg.W("Não foi possível carregar as horas de FCT.")
        End Try

    End Sub
End Class
