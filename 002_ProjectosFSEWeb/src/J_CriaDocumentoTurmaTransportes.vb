' A user control that lists a course action's trainees in a grid where the user types transport
' amounts (subsidy, tickets, pass) for each trainee, and saves the non-zero rows as transport
' documents. PopulateForm stores the rubric, period, action and save callback, then fills the
' grid. Each cell edit recomputes that row's total and the footer total. Saving goes through a
' chain of dialogs: a yes/no prompt when accounting integration exists, then a cost-centre or MEFF
' chooser whose event calls GuardaTransportes. GuardaTransportes builds a DataTable, hands it to
' SaveDocumentosTransportes, publishes a bus message and invokes the callback.
Imports Gizmox.WebGUI.Forms
Imports ContabilidadeDAL.DAL
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports ProjectosFSE.Domain.DAL
Imports ProjectosFSE.Domain
Imports ProjectosFSE.Domain.Factorys
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Bus

Public Class J_CriaDocumentoTurmaTransportes
    Inherits MilaLia.Core.Web.UserControlBase

    ''' <summary>
    ''' Set by PopulateForm and invoked with the saved document ids at the end of GuardaTransportes,
    ''' so PopulateForm must run before any save.
    ''' </summary>
    Private mySaveAction As Action(Of List(Of Integer))

    Private sDocFormando As New DocumentosFormandoServices
    Private sContab As New FSEService

    ''' <summary>
    ''' Tracks edits to the grid and flags btnGuardar, as wired in the Load handler.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty()

    Private myProjecto As Projecto
    Private myFkAccao As Integer
    Private myFkRubrica As Integer
    Private myDataInicio As DateTime
    Private myDataFim As DateTime
    ''' <summary>
    ''' Assigned only on the no-accounting path by GuardaNormalSemContabilidade; on the other paths
    ''' it keeps whatever value it already has and is still passed to SaveDocumentosTransportes.
    ''' </summary>
    Private myInfo As DocumentosFormandoServices.InfoComplementarDocGeral = Nothing

    Public Sub SetRubrica(Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub

    Public Sub PopulateForm(Fk_Rubrica As Integer, dataInicio As DateTime, dataFim As DateTime, Fk_Accao As Integer, saveAction As Action(Of List(Of Integer)), ByVal incluirNaoFinanciados As Boolean)
        Styler.ForceApply(Me)
        ' Warnings are off while the grid is filled, so the rows added by code do not count as
        ' user edits; they are switched back on after PreencheAlunosTurma.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        mySaveAction = saveAction
        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim
        myFkAccao = Fk_Accao
        ' PreencheAlunosTurma reads myFkAccao and myProjecto, so the assignments above must come
        ' first.
        PreencheAlunosTurma(incluirNaoFinanciados)

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

#Region "PreenchimentoTurmasCurso"

    ''' <summary>
    ''' Preenche DataGrid com os formandos da turma que estão activos 
    ''' </summary>
    Public Sub PreencheAlunosTurma(ByVal incluirNaoFinanciados As Boolean)
        Dim FormandosService As New FormandosServices
        Dim listaFormandos = FormandosService.GetFormandosDoCurso(myFkAccao, incluirNaoFinanciados)
        ' Clearing first makes a repeated call replace the rows instead of appending to them.
        DGTransportes.Clear()
        Dim DadosAluno As DadosFormandoAccao
        For Each DadosAluno In listaFormandos
            Dim number = UtilService.DaNomeReduzido(DadosAluno.NumeroProcesso)

            'Se o projecto for uma medida de emprego, não guardamos dados dos formadores porque nunca vão ser reembolsados
            If Not (myProjecto.Fk_Medida = 1 And DadosAluno.ID_SitucaoMatricula <> 1) Then
                DGTransportes.Rows.Add(number, DadosAluno.NomeFormando)
                ' The Tag keeps the DadosFormandoAccao; GuardaTransportes casts it back to get
                ' idFormando for each row.
                DGTransportes.LastRow.Tag = DadosAluno
            End If
        Next

        DGTransportes.Sort(dgtNomeTransportes, System.ComponentModel.ListSortDirection.Ascending)
        ' Refreshes the footer label from the total cells of the newly added rows.
        FillTotal()
    End Sub

#End Region

    Private Sub DGTransportes_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGTransportes.CellValueChanged
        ' Returns early when the shared helper says this event should be ignored, before
        ' e.RowIndex is used to index the rows.
        If UI.DataGrids.SkipCellClick(DGTransportes, e) Then Return

        Dim Valor1 = UtilService.CDoublePontosParaVirgula(DGTransportes.Rows(e.RowIndex).Cells(dgtSubsidio.Index).Value)
        Dim valor2 = UtilService.CDoublePontosParaVirgula(DGTransportes.Rows(e.RowIndex).Cells(dgtBilhetes.Index).Value)
        Dim valor3 = UtilService.CDoublePontosParaVirgula(DGTransportes.Rows(e.RowIndex).Cells(dgtPasse.Index).Value)

        ' The row total is the sum of the three converted amounts; e.g. subsidy 2.5, tickets 3 and
        ' pass 0 give 5.5 in the total cell.
        Dim totalRow = Valor1 + valor2 + valor3
        DGTransportes.Rows(e.RowIndex).Cells(dgtTotal.Index).Value = totalRow

        FillTotal()
    End Sub


    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        'Se não tiver classificação economica, tem que colocar para poder guardar
        If ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Transportes, myProjecto.Pk_Projecto, myDataInicio.Year) = "" Then
            MyMsg.W("Para poder adicionar um documento de tansportes, tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Exit Sub
        End If

        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            ' Yes leads to ValidaCentroCustos, the accounting path; No leads to ValidaMEFF, which
            ' saves without posting.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos, AddressOf ValidaMEFF)
        Else
            ValidaMEFFSemContabilidade()
        End If


    End Sub

    Private Sub ValidaMEFF()
        Dim j_escolheMeff As New J_EscolheMEFFParaGuardar
        j_escolheMeff.PopulateForm()
        ' The lambda forwards the chosen MEFF id to GuardaNormal, which saves without an
        ' accounting posting.
        AddHandler j_escolheMeff.MeffEscolhido, Sub(IdMEFF As Integer) GuardaNormal(IdMEFF)
        j_escolheMeff.ShowDialog()
    End Sub

    Private Sub ValidaCentroCustos()
        Dim j_escolheCentroCustos As New JNewEscolheCentroDeCustos
        j_escolheCentroCustos.PopulateForm()
        ' This is the only path that calls GuardaTransportes with GuardaNoGestContEsc True; the
        ' event supplies cost centre, date, MEFF, analytics and folio.
        AddHandler j_escolheCentroCustos.CentroCustosSelecionado, AddressOf GuardaGestContEsc
        j_escolheCentroCustos.ShowDialog()
    End Sub

    Private Sub ValidaMEFFSemContabilidade()
        Dim JEscolheMeff As New J_EscolheMEFFParaGuardarSemContabilidade()
        JEscolheMeff.PopulateForm()
        AddHandler JEscolheMeff.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        JEscolheMeff.ShowDialog()
    End Sub

    Private Sub GuardaNormalSemContabilidade(info As DocumentosFormandoServices.InfoComplementarDocGeral)
        myInfo = info
        ' Zeros and Nothing are passed because this path posts nothing to accounting.
        GuardaTransportes(info.IdMEFF, False, 0, Nothing, 0, Nothing)
    End Sub

    Private Sub GuardaGestContEsc(ByVal idCentroCustos As Integer, ByVal DataRegisto As DateTime, ByVal idMEFF As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer)
        GuardaTransportes(idMEFF, True, idCentroCustos, dAnalitica, idFolio, DataRegisto)
    End Sub

    Private Sub GuardaNormal(idMeff)
        GuardaTransportes(idMeff, False, 0, Nothing, 0)
    End Sub


    ''' <summary>
    ''' Each grid row with a non-zero total becomes one table row. When GuardaNoGestContEsc is True,
    ''' each such row is first posted to accounting, and the returned charge supplies NDoc, both
    ''' dates and ID. Otherwise these stay 0 and default dates.
    ''' </summary>
    Private Sub GuardaTransportes(ByVal idMEFF As Integer, GuardaNoGestContEsc As Boolean, ByVal idCentroCustos As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer, Optional ByVal DataRegisto As DateTime = Nothing)


        Dim dTable As New DataTable

        dTable.Columns.Add("Pk_Aluno", GetType(Integer))
        dTable.Columns.Add("Subsidio", GetType(Double))
        dTable.Columns.Add("Bilhete", GetType(Double))
        dTable.Columns.Add("Passe", GetType(Double))
        dTable.Columns.Add("NDoc", GetType(Integer))
        dTable.Columns.Add("DataRegisto", GetType(String))
        dTable.Columns.Add("DataFactura", GetType(String))
        dTable.Columns.Add("ID", GetType(Integer))
        dTable.Columns.Add("Percurso", GetType(String))
        dTable.AcceptChanges()

        For Each itm As DataGridViewRow In DGTransportes.Rows
            Dim dados = CType(itm.Tag, DadosFormandoAccao)

            Dim totalRow = UtilService.CDoublePontosParaVirgula(itm.Cells(dgtTotal.Index).Value)

            ' Rows whose total is exactly 0, e.g. never edited, are left out; a negative total
            ' such as -5 is not zero and is kept.
            If totalRow <> 0 Then

                Dim NDoc As Integer = 0
                Dim myDataRegisto As DateTime
                Dim DataFactura As DateTime
                Dim ID As Integer

                Dim myClassificacaoEconomica As String = ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Transportes, myProjecto.Pk_Projecto, DataRegisto.Year)

                If GuardaNoGestContEsc Then

                    ' The trainee record is loaded to get Fk_Aluno, whose Value is passed to
                    ' GravaDocumento.
                    Dim dadosFormando As Domain.DAL.Formando = FormandoFactory.GetById(dados.idFormando)

                    If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then

                        Dim AuxAno = DataRegisto.Year

                        ' A validation message stops the loop; the trainees already recorded in
                        ' accounting are still saved by SaveDocumentosTransportes.
                        If sContab.VerificaDadosInvalidos(FSEService.TipoDocumentoFSE.D_Transportes, 0, DataRegisto.Year, totalRow, myClassificacaoEconomica, DataRegisto, idFolio) <> "" Then
                            MyMsg.W("Contas POC inválidas para o ano " & DataRegisto.Year)
                            ' If nothing has been collected yet, the whole save is abandoned:
                            ' SaveDocumentosTransportes is not called and the callback does not
                            ' run.
                            If dTable.Rows.Count = 0 Then Exit Sub
                            Exit For
                        End If


                        Dim myEncargo As ContabilidadeDAL.DALDTOs.DTOEncargo
                        Try
                            myEncargo = sContab.GravaDocumento(FSEService.TipoDocumentoFSE.D_Transportes, dadosFormando.Fk_Aluno.Value, DataRegisto.Year, totalRow, myClassificacaoEconomica, 0, idCentroCustos, DataRegisto, dAnalitica, idFolio)

                        Catch ex As Exception
                            ' A failed posting also stops the loop.
                            MyMsg.W(ex.Message)
                            If dTable.Rows.Count = 0 Then Exit Sub
                            Exit For
                        End Try

                        ' Reached only when GravaDocumento returned without throwing, so myEncargo
                        ' holds the posted charge.
                        NDoc = myEncargo.Numero_RDF
                        myDataRegisto = CDate(myEncargo.Data_RDF)
                        DataFactura = CDate(myEncargo.Data_Fatura)
                        ID = myEncargo.PK_Encargo
                    End If
                End If
                dTable.Rows.Add(dados.idFormando,
                      UtilService.CDoublePontosParaVirgula(itm.Cells(dgtSubsidio.Index).Value),
                      UtilService.CDoublePontosParaVirgula(itm.Cells(dgtBilhetes.Index).Value),
                      UtilService.CDoublePontosParaVirgula(itm.Cells(dgtPasse.Index).Value),
                      NDoc,
                      myDataRegisto, DataFactura,
                      ID,
                      itm.Cells(dgtPercurso.Index).Value)
                ' AcceptChanges marks the new row as unchanged, like the empty schema committed
                ' above.
                dTable.AcceptChanges()
            End If
        Next

        ' E.g. when every row total is 0, only this warning is shown; nothing is saved and the
        ' callback is not invoked.
        If dTable.Rows.Count = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher os dados do documento!")
            Return
        End If

        Dim listaDocumentosGuardados As List(Of Integer) = _
            sDocFormando.SaveDocumentosTransportes(myFkRubrica, myProjecto.Pk_Projecto, idMEFF, dTable, myDataInicio, myDataFim, _
                                                  myProjecto.TransporteEspecie, GuardaNoGestContEsc, myInfo)

        ' The saved ids are published on the bus together with SessionId for any subscribers, then
        ' handed to the caller's callback.
        WeakReferenceBus.Instance.Publish(Of Message.DocumentoAlunoSaved)(New Message.DocumentoAlunoSaved(SessionId, listaDocumentosGuardados))
        mySaveAction.Invoke(listaDocumentosGuardados)
    End Sub


    Private Sub J_CriaDocumentoTurmaTransportes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Styler.ForceApply(Me)
        ' btnGuardar is the control flagged when the grid below becomes dirty.
        dirtyWarning.SetWarningControl(btnGuardar)

        dirtyWarning.SetControlsToHandlerWhenDirty(DGTransportes)
    End Sub

    Private Function FillTotal() As Double
        Dim totalGrid As Double = 0
        For Each rowtot As DataGridViewRow In DGTransportes.Rows
            ' Sums every row's total cell. The label shows the sum rounded to 2 decimals and the
            ' return value is unrounded; e.g. 5.5 + 3.333 shows 8.83 and returns 8.833.
            totalGrid += UtilService.CDouble(rowtot.Cells(dgtTotal.Index).Value)
        Next
        lbltotal.Text = "Total: " & Math.Round(totalGrid, 2).ToString

        Return totalGrid
    End Function
End Class
