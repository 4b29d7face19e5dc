' Builds a user control that lists the students of one course action in a grid, lets the user type
' an amount per student, and saves those amounts as one "outros encargos" document. PopulateForm
' stores the rubric, period, action and callback, then fills the grid through PreencheAlunosTurma.
' The save button checks for an economic classification, then opens a dialog. The dialog's event
' calls a Guarda handler, and each handler ends in GuardaMaterialEstudo. That method can post each
' amount to the accounting service before saving, publishing a message and invoking the stored
' callback.
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web.Style
Imports System.Linq
Imports ProjectosFSE.Domain.DAL
Imports ProjectosFSE.Domain
Imports ProjectosFSE.Domain.Factorys

Partial Public Class J_CriaDocumentoTurmaOutros
    Inherits MilaLia.Core.Web.UserControlBase

#Region "Variables "
    ''' <summary>
    ''' Callback supplied by PopulateForm and invoked with the saved ids at the end of
    ''' GuardaMaterialEstudo, so PopulateForm must run before any save.
    ''' </summary>
    Private mySaveAction As Action(Of List(Of Int32))

    Private sDocFormando As New DAL.DocumentosFormandoServices
    Private sContab As New ContabilidadeDAL.DAL.FSEService
    ''' <summary>
    ''' Tracks edits on the control's inputs and is tied to btnGuardar in the Load handler.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    Private myProjecto As DAL.Projecto
    Private myFkAccao As Integer
    Private myFkRubrica As Integer
    Private myDataInicio As DateTime
    Private myDataFim As DateTime
    Private sTFormando As DAL.DocumentosFormandoServices
    ''Data table para guardar datas de refeiçoes 
    Private _DataTableDatasRefeicao As List(Of Dto.DatasRefeicaoView)
    ''' <summary>
    ''' Set only by GuardaNormalSemContabilidade; the other save paths pass whatever value it
    ''' already holds, which is Nothing until that path has run.
    ''' </summary>
    Private myInfo As DAL.DocumentosFormandoServices.InfoComplementarDocGeral = Nothing

#End Region

    Public Sub SetRubrica(ByVal Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub

    ''' <summary>
    ''' Fields are assigned before PreencheAlunosTurma because it reads myFkAccao and myProjecto.
    ''' Dirty warnings are off while the grid is filled, so loading rows is not treated as a user
    ''' edit, and are switched back on afterwards.
    ''' </summary>
    Public Sub PopulateForm(ByVal Fk_Rubrica As Integer, ByVal dataInicio As DateTime, ByVal dataFim As DateTime, ByVal Fk_Accao As Integer, ByVal saveAction As Action(Of List(Of Int32)), ByVal incluirNaoFinanciados As Boolean)
        Styler.ForceApply(Me)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        mySaveAction = saveAction
        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim
        myFkAccao = Fk_Accao
        PreencheAlunosTurma(incluirNaoFinanciados)
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Public Sub PreencheAlunosTurma(ByVal incluirNaoFinanciados As Boolean)

        Dim lista As List(Of Dto.DadosFormandoAccao)
        Dim idlist As List(Of Integer)

        ' Loads the action's students and collects their ids so the link records can be fetched in
        ' a single call rather than one per student.
        lista = New DAL.FormandosServices().GetFormandosDoCurso(myFkAccao, incluirNaoFinanciados)

        idlist = lista.Select(Function(x) x.idFormando).ToList()

        Dim listaaux = sDocFormando.GetLigacaoAlunoProjectoTurma(idlist, myProjecto.Pk_Projecto).GetList

        DGMaterialEstudo.Clear()

        For Each AlunoProjecto In lista
            ' When the project's Fk_Medida is 1, only students whose matriculation situation is 1
            ' are listed; for any other measure every student is shown.
            If Not (myProjecto.Fk_Medida = 1 And Not AlunoProjecto.ID_SitucaoMatricula = 1) Then

                Dim nProcesso As String = DAL.UtilService.DaNomeReduzido(AlunoProjecto.NumeroProcesso)
                ' A link counts only if it matches both the student and the current action; with
                ' no match the third column is left empty.
                Dim lig = listaaux.Find(Function(x) (x.Fk_Formando = AlunoProjecto.idFormando) And (x.Fk_Accao = myFkAccao))

                ' Columns are process number, name, EscalaoASE and the amount, which starts at 0.
                ' The row's Tag keeps the student DTO that GuardaMaterialEstudo reads back.
                DGMaterialEstudo.Rows.Add(nProcesso, AlunoProjecto.NomeFormando, If(lig IsNot Nothing, lig.EscalaoASE, Nothing), 0)
                DGMaterialEstudo.LastRow.Tag = AlunoProjecto
            End If
        Next

        DGMaterialEstudo.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)

        Me.FillTotal()

    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        ' The classification is looked up for the year of myDataInicio; an empty result blocks the
        ' save before any dialog opens.
        Dim flagClassificacao As String = ProjectosFSE.DAL.ProjectosServices.GetClassificacaoEconomica(TipoDocumento.OutrosEncargos, myProjecto.Pk_Projecto, myDataInicio.Year)
        If flagClassificacao = "" Then
            MyMsg.W("Para poder adicionar um documento de outros encargos, tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Return
        End If

        If ApplicationHelper.GetFromApplication().TemInovarContabilidade Then

            ' The answer leads to one of two dialogs: ValidaCentroCustos, whose handler posts to
            ' accounting, or ValidaMEFF, whose handler saves without posting.
            MyMsg.YN("Deseja gravar este documento no programa de contabilidade?", AddressOf ValidaCentroCustos, AddressOf ValidaMEFF)
        Else

            ValidaMEFFSemContabilidade()
        End If
    End Sub

    Private Sub ValidaMEFF()

        Dim f As New J_EscolheMEFFParaGuardar
        f.PopulateForm()
        ' Saving happens only when the dialog raises MeffEscolhido; closing it without a choice
        ' saves nothing.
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

    Private Sub GuardaNormalSemContabilidade(info As DAL.DocumentosFormandoServices.InfoComplementarDocGeral)

        myInfo = info
        GuardaMaterialEstudo(info.IdMEFF, False, 0, Nothing, 0, Nothing)

    End Sub

    Private Sub GuardaGestContEsc(ByVal idCentroCustos As Integer, ByVal DataRegisto As DateTime, ByVal idMEFF As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer)

        GuardaMaterialEstudo(idMEFF, True, idCentroCustos, dAnalitica, idFolio, DataRegisto)

    End Sub

    Private Sub GuardaNormal(ByVal idMEFF As Integer)

        GuardaMaterialEstudo(idMEFF, False, 0, Nothing, 0, Nothing)

    End Sub

    Private Sub DGMaterialEstudo_CellValueChanged(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGMaterialEstudo.CellValueChanged

        ' Acts only while the grid has a current row. A non-numeric amount such as "abc" is reset
        ' to 0 with a warning before the total is recalculated.
        If DGMaterialEstudo.CurrentRow Is Nothing = False Then

            Dim row As Gizmox.WebGUI.Forms.DataGridViewRow = DGMaterialEstudo.Rows.Item(e.RowIndex)

            If Not IsNumeric(row.Cells.Item(dgtTotal.Index).Value) Then
                row.Cells.Item(dgtTotal.Index).Value = 0
                MyMsg.W("Só pode introduzir valores numéricos!")
            End If

            Me.FillTotal()
        End If

    End Sub

    ''' <summary>
    ''' Only rows with a non-zero amount go into the table. A failed check or posting stops the loop;
    ''' the rows already posted are still saved by SaveDocumentosOutros.
    ''' </summary>
    Private Sub GuardaMaterialEstudo(ByVal idMEFF As Integer, ByVal GuardaGestContEsc As Boolean, ByVal idCentroCustos As Integer, ByVal dAnalitica As ContabilidadeDAL.DALDTOs.DTOAnalitica, ByVal idFolio As Integer, Optional ByVal DataRegisto As DateTime = Nothing)
        ' Rows that are not posted keep NDoc 0, ID 0 and default dates. Only the posting path
        ' fills these from the returned encargo.
        Dim Lista As New DataTable

        Lista.Columns.Add("Pk_Aluno", GetType(Int32))
        Lista.Columns.Add("Total", GetType(Double))
        Lista.Columns.Add("NDoc", GetType(Int32))
        Lista.Columns.Add("DataRegisto", GetType(String))
        Lista.Columns.Add("DataFactura", GetType(String))
        Lista.Columns.Add("ID", GetType(Int32))
        Lista.AcceptChanges()

        For Each Aluno As Gizmox.WebGUI.Forms.DataGridViewRow In DGMaterialEstudo.Rows
            Dim aAluno As Dto.DadosFormandoAccao = CType(Aluno.Tag, Dto.DadosFormandoAccao)
            Dim valMEF As Decimal = DAL.UtilService.CDoublePontosParaVirgula(Aluno.Cells(dgtTotal.Index).Value)

            If valMEF <> 0 Then

                Dim NDoc As Integer = 0
                Dim DataRDF As DateTime
                Dim DataFatura As DateTime
                Dim IDEnc As Integer
                If GuardaGestContEsc AndAlso ApplicationHelper.GetFromApplication().TemInovarContabilidade Then

                    Dim Formando = FormandoFactory.GetById(aAluno.idFormando)

                    ' The classification is checked again for the registration year, which can
                    ' differ from the year checked in btnGuardar_Click.
                    Dim flagClassificacao As String = DAL.ProjectosServices.GetClassificacaoEconomica(TipoDocumento.OutrosEncargos, myProjecto.Pk_Projecto, DataRegisto.Year)
                    Dim Ano As Integer = DataRegisto.Year

                    Dim sMensagemInvalida As String = sContab.VerificaDadosInvalidos(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Encargos, 0, DataRegisto.Year, CDbl(valMEF), flagClassificacao, DataRegisto, idFolio)

                    ' If the first non-zero row fails, the method returns at once. Nothing is
                    ' saved or published and the callback is not invoked.
                    If sMensagemInvalida <> "" Then
                        MyMsg.W(sMensagemInvalida)
                        If Lista.Rows.Count = 0 Then Return
                        Exit For
                    End If

                    Dim Encargo As ContabilidadeDAL.DALDTOs.DTOEncargo
                    Try

                        Encargo = sContab.GravaDocumento(ContabilidadeDAL.DAL.FSEService.TipoDocumentoFSE.Encargos, Formando.Fk_Aluno.Value, DataRegisto.Year, CDbl(valMEF), flagClassificacao, 0, idCentroCustos, DataRegisto, dAnalitica, idFolio)
                    Catch ex As Exception
                        MyMsg.W(ex.Message)
                        If Lista.Rows.Count = 0 Then Return
                        Exit For
                    End Try
                    NDoc = Encargo.Numero_RDF
                    DataRDF = CDate(Encargo.Data_RDF)
                    DataFatura = CDate(Encargo.Data_Fatura)
                    IDEnc = Encargo.PK_Encargo
                End If

                ' Value order must match the columns declared above: student id, amount, document
                ' number, registration date, invoice date, encargo id.
                Lista.Rows.Add(New Object() {aAluno.idFormando, valMEF, NDoc, DataRDF, DataFatura, IDEnc})
                Lista.AcceptChanges()

            End If
        Next

        ' The period dates are passed as strings. The returned id list is first published on the
        ' bus with the session id and then handed to the caller's callback.
        Dim listaAux = sDocFormando.SaveDocumentosOutros(myFkRubrica, myProjecto.Pk_Projecto, idMEFF, CStr(myDataInicio), CStr(myDataFim), Lista, GuardaGestContEsc, myInfo)
        WeakReferenceBus.Instance().Publish(New Message.DocumentoAlunoSaved(SessionId, listaAux))
        mySaveAction.Invoke(listaAux)

    End Sub

    ''' <summary>
    ''' Links the dirty warning to the save button and hooks every control on the form so edits
    ''' trigger it.
    ''' </summary>
    Private Sub J_CriaDocumentoTurmaMaterial_Load(sender As Object, e As EventArgs) Handles Me.Load

        Styler.ForceApply(Me)
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

    ''' <summary>
    ''' Sums every row's amount and rounds only the displayed figure, formatted with the current
    ''' culture. For example, 3.456 and 1.2 show as "Total: 4.66".
    ''' </summary>
    Private Sub FillTotal()
        Dim total As Double = 0
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGMaterialEstudo.Rows
            total = total + DAL.UtilService.CDouble(r.Cells(dgtTotal.Index).Value)
        Next
        lbltotal.Text = "Total: " & Math.Round(total, 2).ToString
    End Sub

End Class
