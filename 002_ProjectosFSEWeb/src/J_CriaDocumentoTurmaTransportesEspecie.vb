' Builds one in-kind transport cost document for a whole class by splitting a document value
' across the trainees of the given actions and saving one share per trainee. PopulateForm stores
' the rubric, period, actions and save callback, then fills the grid. The value field, the
' supplier-document picker and grid edits all lead to FillTotal, which keeps the total label
' current. Saving goes through a MEFF chooser dialog whose event reaches GuardaTransportesEspecie.
' That method checks the grid total against the document value, sends the nonzero shares to the
' data layer, publishes a saved message and hands the returned student keys to the callback.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style

Public Class J_CriaDocumentoTurmaTransportesEspecie


    ''' <summary>
    ''' Callback supplied by PopulateForm; it receives the student keys returned by the save and is
    ''' invoked as the last step of GuardaTransportesEspecie.
    ''' </summary>
    Dim mySaveAction As Action(Of List(Of Integer))
    Dim sDocFormando As New DAL.DocumentosFormandoServices
    Dim sDocRDF As New DAL.DocumentosRDFService
    Dim dirtyWarning As New WarningOnDirty

    Dim myProjecto As DAL.Projecto

    'Accao em que os doc. fazem parte
    Dim myListFkAccao As List(Of Integer)
    Dim myFkRubrica As Integer
    Dim myDataInicio As Date
    Dim myDataFim As Date
    Dim _jaPreencheuFornecedores As Boolean = False

    ''' <summary>
    ''' Supplier document key set by SetRDF; it stays 0 when none has been picked and is passed to
    ''' the save as it is.
    ''' </summary>
    Dim myIdRDF As Integer
    ''' <summary>
    ''' Extra document data from the chooser used when there is no accounting module; on the
    ''' accounting path it stays Nothing unless it was set earlier.
    ''' </summary>
    Dim myInfo As DAL.DocumentosFormandoServices.InfoComplementarDocGeral = Nothing

    Public Sub SetRubrica(ByVal Fk_Rubrica As Integer)
        myFkRubrica = Fk_Rubrica
    End Sub
    Public Sub PopulateForm(ByVal Fk_Rubrica As Integer, ByVal dataInicio As Date, ByVal dataFim As Date, ByVal lFk_Accao As List(Of Integer), ByVal saveAction As Action(Of List(Of Integer)), ByVal incluirNaoFinanciados As Boolean)

        Styler.ForceApply(Me)
        ' Warnings stay off while the form is filled so that loading rows does not mark it dirty;
        ' they are turned back on once the grid is filled.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        mySaveAction = saveAction

        myProjecto = SessionData.ProjectoActivo
        myFkRubrica = Fk_Rubrica
        myDataInicio = dataInicio
        myDataFim = dataFim
        myListFkAccao = lFk_Accao

        ' The PASemGestRec panel is made visible only when the application has no Inovar
        ' accounting module.
        If Not ApplicationHelper.GetFromApplication.TemInovarContabilidade Then
            PASemGestRec.Visible = True
        End If

        PreencheAlunosTurma(incluirNaoFinanciados)

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Public Sub PreencheAlunosTurma(ByVal incluirNaoFinanciados As Boolean)

        Dim list As New List(Of Dto.DadosFormandoAccao)
        For Each valor In myListFkAccao
            list.AddRange((New DAL.FormandosServices()).GetFormandosDoCurso(valor, incluirNaoFinanciados))
        Next

        ' Clearing first means a repeated call rebuilds the grid instead of appending duplicate
        ' trainees.
        DGTransportes.Clear()

        For Each ent In list
            ' For projects with Fk_Medida 1, only trainees whose ID_SitucaoMatricula is 1 get a
            ' row.
            If (myProjecto.Fk_Medida = 1 And Not ent.ID_SitucaoMatricula = 1) Then
                Continue For
            End If

            Dim idFormando As Integer = ent.idFormando
            Dim nomeReduzido As String = DAL.UtilService.DaNomeReduzido(ent.NomeFormando)
            DGTransportes.Rows.Add(ent.NumeroProcesso, nomeReduzido, 0)
            ' The Tag keeps the whole trainee record, and saving reads idFormando from it, so
            ' every row must carry one.
            DGTransportes.LastRow.Tag = ent

        Next

        DGTransportes.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)

        FillTotal()

    End Sub

    Private Sub ActualizaValoresDataGrid()
        Dim myVal As Decimal = DAL.UtilService.CDoublePontosParaVirgula(Trim(txtValor.Text))

        Dim rowCount As Integer = DGTransportes.Rows.Count
        ' With no rows there is nothing to split, and exiting here also avoids dividing by zero
        ' and indexing row -1 below.
        If rowCount = 0 Then Exit Sub
        Dim rVal As Decimal = Decimal.Divide(myVal, rowCount)

        'Valor por formando
        '----------------------------
        For Each r As DataGridViewRow In DGTransportes.Rows
            ' Each share is cut to 2 decimals. The last row then takes whatever is left, so the
            ' shares add up to the document total. For example, 100 over 3 rows gives 33.33,
            ' 33.33 and 33.34.
            r.Cells(dgtValor.Name).Value = (Math.Truncate(rVal * 100) / 100)
        Next
        DGTransportes.Rows(rowCount - 1).Cells(dgtValor.Name).Value = myVal - (Math.Truncate(rVal * 100) / 100) * (rowCount - 1)
        '----------------------------

    End Sub

    ''' <summary>
    ''' Pressing Enter and leaving the field both redistribute the value and refresh the total, so
    ''' typing a value alone updates the grid.
    ''' </summary>
    Private Sub txtValor_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValor.EnterKeyDown

        ActualizaValoresDataGrid()
        FillTotal()

    End Sub

    Private Sub txtValor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.LostFocus

        ActualizaValoresDataGrid()
        FillTotal()

    End Sub



    Private Sub cmdProcuraRDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcuraRDF.Click

        'Se existir RDF deve ser aqui indicado
        '---------------------------------------
        'Utilizador tambem pode dar entrada no rdf para mais tarde associar ao documento
        txtFornecedor.ReadOnly = True
        ' Locking the fields means the supplier and value come from the chosen supplier document;
        ' btCC_Click unlocks them again.
        txtValor.ReadOnly = True

        Dim f As New J_EscolheDocRDF
        ' The dialog calls SetRDF with the document the user picks.
        f.PopulateForm(SessionData.ProjectoActivo, AddressOf SetRDF)
        f.ShowDialog()

    End Sub

    Private Sub SetRDF(ByVal doc As Dto.DocumentosRDFView)
        myIdRDF = doc.IDRDF
        txtFornecedor.Text = doc.NomeFornecedor
        ' Formatted to two decimals before ActualizaValoresDataGrid parses the text back and
        ' splits it over the rows.
        txtValor.Text = Format(doc.Valor, "0.00")
        ActualizaValoresDataGrid()
        FillTotal()
    End Sub

    Private Sub DGTransportes_CellValueChanged(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGTransportes.CellValueChanged
        If MilaLia.Core.Web.Extensions.UI.DataGrids.SkipCellClick(DGTransportes, e) Then Exit Sub

        ' A non-numeric entry is replaced by 0, which raises this event again with a numeric
        ' value; the total is then refreshed.
        If Not IsNumeric(DGTransportes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            MyMsg.W("O valor introduzido tem que ser numerico.")
            DGTransportes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
        End If

        FillTotal()

    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' Both branches open a MEFF chooser whose MeffEscolhido event ends in
        ' GuardaTransportesEspecie; the branch without accounting passes the extra document info,
        ' routed through GuardaNormalSemContabilidade.
        If ApplicationHelper.GetFromApplication.TemInovarContabilidade Then

            Dim f As New J_EscolheMEFFParaGuardar()
            f.PopulateForm()
            AddHandler f.MeffEscolhido, AddressOf GuardaTransportesEspecie
            f.ShowDialog()
        Else
            ValidaMEFFSemContabilidade()
        End If
    End Sub
    Private Sub ValidaMEFFSemContabilidade()
        Dim frm As New J_EscolheMEFFParaGuardarSemContabilidade
        frm.PopulateForm()
        AddHandler frm.MeffEscolhido, AddressOf GuardaNormalSemContabilidade
        frm.ShowDialog()
    End Sub
    Private Sub GuardaNormalSemContabilidade(ByVal info As DAL.DocumentosFormandoServices.InfoComplementarDocGeral)
        ' Stored so that the save can pass it to the data layer.
        myInfo = info
        GuardaTransportesEspecie(info.IdMEFF)
    End Sub
    Private Sub GuardaTransportesEspecie(ByVal idMEFF As Integer)

        ' The economic classification for transports is looked up for the project and the start
        ' year, and an empty result stops the save.
        Dim rub As String = DAL.ProjectosServices.GetClassificacaoEconomica(TipoDocumento.Transportes, myProjecto.Pk_Projecto, myDataInicio.Year)
        If rub = "" Then
            MyMsg.W("Para poder adicionar um documento de transportes, tem que introduzir a classificação ecónomica na estrutura de custos do projecto.")
            Exit Sub
        End If

        Dim valorDoc As Decimal = DAL.UtilService.CDoublePontosParaVirgula(txtValor.Text)
        ' FillTotal returns the unrounded sum, so it is rounded to 2 decimals before the
        ' comparison; for example, a value of 50.00 with shares 20, 30 and 0 passes.
        Dim valorDocTurma As Decimal = Math.Round(FillTotal(), 2)

        If valorDoc <> valorDocTurma Then
            MyMsg.W("O valor total não pode ser diferente do valor do documento!")
            Exit Sub
        End If

        ' Because the grid total must already equal the document value, this check also rejects a
        ' grid whose shares are all zero.
        If valorDoc = 0 Then
            MyMsg.W("Para guardar um documento tem que preencher pelo menos um registo do documento!")
            Exit Sub
        End If

        'Construir tabela com alunos
        '---------------------------------------------
        Dim dtAlunos As New DataTable
        dtAlunos.Columns.Add("Pk_Aluno", GetType(Integer))
        dtAlunos.Columns.Add("ValorEspecie", GetType(Double))
        dtAlunos.AcceptChanges()


        ' Rows with a zero share are left out, so in the example above the table gets two rows.
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGTransportes.Rows

            Dim myDadosFormador As Dto.DadosFormandoAccao = r.Tag

            Dim valorEspecieAluno As Decimal = DAL.UtilService.CDoublePontosParaVirgula(r.Cells(dgtValor.Index).Value)

            'Se o utilizador nao preencheu nada passa este formando
            If valorEspecieAluno = 0 Then
                Continue For
            End If

            dtAlunos.Rows.Add(myDadosFormador.idFormando, valorEspecieAluno)
            dtAlunos.AcceptChanges()
        Next

        ' The MEFF key given to the save is read from the user session, and the returned list
        ' holds the student keys that the message and the callback receive.
        Dim listaFk_alunos As List(Of Integer) = sDocFormando.SaveDocumentoTransportesTurmaEspecie(myFkRubrica, myProjecto.Pk_Projecto, UserSession.GetFromSession.PkMEFFEscolhido, dtAlunos, myIdRDF, Convert.ToDouble(valorDoc), myDataInicio, myDataFim, txtNDoc.Text, ApplicationHelper.GetFromApplication.TemInovarContabilidade, myInfo)

        ' Subscribers on the weak-reference bus get the saved student keys along with this form's
        ' session id.
        Bus.WeakReferenceBus.Instance.Publish(Of Message.DocumentoAlunoSaved)(New Message.DocumentoAlunoSaved(MyBase.SessionId, listaFk_alunos))

        mySaveAction.Invoke(listaFk_alunos)

    End Sub

    Private Sub J_CriaDocumentoTurmaTransportesEspecie_Load(sender As Object, e As EventArgs) Handles Me.Load  'Para Turma 

        Styler.ForceApply(Me)

        ' The validators restrict the value to a positive decimal and the document number to a
        ' positive integer.
        txtValor.Validator = DAL.UtilService.PositiveDecimal
        txtNDoc.Validator = Utils.PositiveInteger

        ' Dirty changes to any of the form's controls are signalled on btnGuardar.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub btCC_Click(sender As Object, e As EventArgs) Handles btCC.Click
        ' Unlocks the supplier and value fields for manual entry, undoing the lock set by
        ' cmdProcuraRDF_Click.
        txtFornecedor.ReadOnly = False
        txtValor.ReadOnly = False

    End Sub

    Private Function FillTotal() As Decimal
        Dim total As New List(Of Decimal)
        For Each r As DataGridViewRow In DGTransportes.Rows
            Dim val As Decimal = DAL.UtilService.CDoublePontosParaVirgula(r.Cells(dgtValor.Index).Value)
            total.Add(val)
        Next
        ' The label shows the sum rounded to 2 decimals while the return value is unrounded, so
        ' callers round it themselves when comparing.
        lblTotal.Text = "Total: " & Math.Round(total.Sum(), 2).ToString()
        Return total.Sum()
    End Function

End Class
