' Lists documents of the active project for a chosen month and sub-rubric, shows each with its
' supplier name and number, and writes one set of typed-in header values onto every ticked
' document. Populate must run first, because it stores the refresh callback and fills the combos
' that Button1_Click reads. Button1_Click calls GetData, which picks a join table by sub-rubric
' key and returns Documento objects, and each grid row keeps its Documento in Tag.
' btnGuardar_Click gathers the ticked rows into lDocumentos, and UpdateDocs, handed to the yes/no
' prompt, saves them, closes the form and calls the stored callback.
Imports MilaLia.Core
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Extensions.Dates
Imports MilaLia.Core.Extensions.Strings
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.DataReaders
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Extensions.Collections.Dictionaries

Public Class JSetDadosGlobais
    Inherits MilaLia.Core.Web.FormBase

    ''' <summary>
    ''' Set by Populate and invoked at the end of UpdateDocs, so Populate has to be called before
    ''' any save.
    ''' </summary>
    Private refreshAction As System.Action

    ''' <summary>
    ''' Filled by btnGuardar_Click and read later by UpdateDocs, which the confirmation prompt
    ''' calls, so this field carries the ticked documents between the two.
    ''' </summary>
    Private lDocumentos As List(Of Documento)

    Public Sub Populate(myRefreshAction As System.Action)
        Styler.ForceApply(Me)
        refreshAction = myRefreshAction
        cmbTipoDocumentoPagamento.FillWithTipoDocumentoPagamento()
        ' Preselects the payment type whose key is 3, so a save without touching this combo writes
        ' that value.
        cmbTipoDocumentoPagamento.SelectedValue = 3

        Dim myRubParts = (New DocumentosFormandoServices).GetRubricasDocumentosAlunos(SessionData.ProjectoActivo.Pk_Projecto)

        ' The first row has key 0 as a placeholder, and GetData has no branch for 0, so searching
        ' with no sub-rubric chosen yields an empty grid.
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()
        dt.Rows.Add(0, "<Escolher>")
        For Each s In myRubParts
            ' Each entry is keyed by Pk_RubricaEstruturaCustos, and that key picks the join table
            ' in GetData.
            dt.Rows.Add(s.Pk_RubricaEstruturaCustos, s.Rubrica & " - " & s.Designacao)
            dt.AcceptChanges()
        Next
        With cmbSubRubrica
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .DataSource = dt
        End With

        ' Each month is keyed by its first day, and the placeholder is 1900-01-01, which the Year
        ' > 1900 tests in GetData and Button1_Click treat as no date; a project running from 2021
        ' to 2022 gives 24 month rows plus the placeholder.
        Dim dt2 As New DataTable
        dt2.Columns.Add("Key", GetType(DateTime))
        dt2.Columns.Add("Value", GetType(String))
        dt2.AcceptChanges()
        dt2.Rows.Add(New DateTime(1900, 1, 1), "<Escolher>")
        For i = SessionData.ProjectoActivo.DataInicio.Year To SessionData.ProjectoActivo.DataFim.Year
            dt2.Rows.Add(New DateTime(i, 1, 1), i.ToString & " - " & "Janeiro")
            dt2.Rows.Add(New DateTime(i, 2, 1), i.ToString & " - " & "Fevereiro")
            dt2.Rows.Add(New DateTime(i, 3, 1), i.ToString & " - " & "Março")
            dt2.Rows.Add(New DateTime(i, 4, 1), i.ToString & " - " & "Abril")
            dt2.Rows.Add(New DateTime(i, 5, 1), i.ToString & " - " & "Maio")
            dt2.Rows.Add(New DateTime(i, 6, 1), i.ToString & " - " & "Junho")
            dt2.Rows.Add(New DateTime(i, 7, 1), i.ToString & " - " & "Julho")
            dt2.Rows.Add(New DateTime(i, 8, 1), i.ToString & " - " & "Agosto")
            dt2.Rows.Add(New DateTime(i, 9, 1), i.ToString & " - " & "Setembro")
            dt2.Rows.Add(New DateTime(i, 10, 1), i.ToString & " - " & "Outubro")
            dt2.Rows.Add(New DateTime(i, 11, 1), i.ToString & " - " & "Novembro")
            dt2.Rows.Add(New DateTime(i, 12, 1), i.ToString & " - " & "Dezembro")

        Next

        With cmbMes
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .DataSource = dt2
        End With

        ' Preselects the first day of the current month to match the keys built above.
        cmbMes.SelectedValue = New DateTime(Date.Now.Year(), Date.Now.Month(), 1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The grid is emptied first, so each search replaces the earlier rows instead of appending
        ' to them.
        DG.Clear()
        Dim myDocs = GetData(cmbMes.SelectedValue, cmbSubRubrica.SelectedValue)
        Dim myTuple = (New DocumentosRDFService).GetListaFornecedorDosDocumentos(myDocs, ApplicationHelper.GetFromApplication().NomeEscola)
        For Each d In myDocs
            Dim myNomeFornecedor As String = ""
            Dim myNIFornecedor As String = ""
            ' Looks up the supplier pair by document key with Nothing as the default, so a
            ' document with no entry shows just " - ".
            Dim mytup = myTuple.Try(d.Pk_Documento, Nothing)
            If mytup IsNot Nothing Then
                myNomeFornecedor = mytup.Item1
                myNIFornecedor = mytup.Item2
            End If

            ' A year of 1900 or earlier is treated as an unset date and shown blank.
            Dim s As String = If(d.DataDocGeral.Year > 1900,
                d.DataDocGeral.To_ddmmyyyy_ZeroPadded, "")
            ' The leading False fills the tick column unticked, and Tag keeps the Documento so
            ' saving can read it back without a second query.
            DG.Rows.Add(False, d.NumeroDocGeral, s, myNomeFornecedor & " - " & myNIFornecedor, d.ValorDocumento)
            DG.LastRow().Tag = d
        Next
    End Sub

    ''' <summary>
    ''' Builds a raw SQL query for document keys of the active project joined to one per-sub-rubric
    ''' table, optionally filtered by month. It then loads the Documento objects for those keys.
    ''' </summary>
    Private Function GetData(d As Date, idR As Integer) As List(Of Documento)
        Dim ids As New List(Of Integer)
        Dim s = d.To_ddmmyyyy_ZeroPadded
        ' Both the formatted date and its copy with slashes go into the IN list, so a DataInicio
        ' stored with either separator matches.
        Dim s2 = s.Replace("-", "/")

        ' Each pair of sub-rubric keys maps to one join table, and key 8 maps alone; any other
        ' key, including the placeholder 0, leaves ids empty.
        If idR.IsIn({1, 24}) Then
            Dim mySqlStm = DB.Select(Documento.Columns.Pk_Documento).From(Documento.Schema).
                InnerJoin(DocumentoFormandoMaterialEstudo.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
            ' The WHERE clause is appended as plain text after the builder output; the project
            ' filter always applies, and the date filter applies only when a real month is chosen.
            mySqlStm &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
            If d.Year > 1900 Then
                mySqlStm &= " And " & DocumentoFormandoMaterialEstudo.Columns.DataInicio & " in ('" & s & "', '" & s2 & "')"
            End If
            ids = SQL.Q(MilaLia.Core.[Shared].BdItem.InovarProfissionalDal, mySqlStm).Distinct
        ElseIf idR.IsIn({2, 25}) Then
            Dim mySqlStm = DB.Select().From(Documento.Schema).
                InnerJoin(DocumentoFormandoBolsa.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
            mySqlStm &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
            If d.Year > 1900 Then
                mySqlStm &= " And " & DocumentoFormandoBolsa.Columns.DataInicio & " in ('" & s & "', '" & s2 & "')"
            End If
            ids = SQL.Q(MilaLia.Core.[Shared].BdItem.InovarProfissionalDal, mySqlStm).Distinct
        ElseIf idR.IsIn({5, 26}) Then
            Dim mySqlStm = DB.Select().From(Documento.Schema).
                InnerJoin(DocumentoFormandoAlimentacao.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
            mySqlStm &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
            If d.Year > 1900 Then
                mySqlStm &= " And " & DocumentoFormandoAlimentacao.Columns.DataInicio & " in ('" & s & "', '" & s2 & "')"
            End If
            ids = SQL.Q(MilaLia.Core.[Shared].BdItem.InovarProfissionalDal, mySqlStm).Distinct
        ElseIf idR.IsIn({6, 27}) Then
            Dim mySqlStm = DB.Select().From(Documento.Schema).
                InnerJoin(DocumentoFormandoTransportes.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
            mySqlStm &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
            If d.Year > 1900 Then
                mySqlStm &= " And " & DocumentoFormandoTransportes.Columns.DataInicio & " in ('" & s & "', '" & s2 & "')"
            End If
            ids = SQL.Q(MilaLia.Core.[Shared].BdItem.InovarProfissionalDal, mySqlStm).Distinct
        ElseIf idR.IsIn({7, 28}) Then
            Dim mySqlStm = DB.Select().From(Documento.Schema).
                InnerJoin(DocumentoFormandoAlojamento.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
            mySqlStm &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
            If d.Year > 1900 Then
                mySqlStm &= " And " & DocumentoFormandoAlojamento.Columns.DataInicio & " in ('" & s & "', '" & s2 & "')"
            End If
            ids = SQL.Q(MilaLia.Core.[Shared].BdItem.InovarProfissionalDal, mySqlStm).Distinct
        ElseIf idR = 8 Then
            Dim mySqlStm = DB.Select().From(Documento.Schema).
                InnerJoin(DocumentoFormandoOutro.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
            mySqlStm &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
            If d.Year > 1900 Then
                mySqlStm &= " And " & DocumentoFormandoOutro.Columns.DataInicio & " in ('" & s & "', '" & s2 & "')"
            End If
            ids = SQL.Q(MilaLia.Core.[Shared].BdItem.InovarProfissionalDal, mySqlStm).Distinct
        End If

        ' An empty key list returns an empty list, so the IN query below is never run with no
        ' values.
        If ids.Any = False Then Return New List(Of Documento)

        ' Loads the full Documento rows whose keys were collected, which gives the caller objects
        ' that can be edited and saved.
        Return New DocumentoCollection().Where(Documento.Columns.Pk_Documento, SubSonic.Comparison.In, ids).Load.GetList
    End Function

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        lDocumentos = New List(Of Documento)
        ' Only rows whose tick cell is set contribute their Tag document.
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DG.Rows
            If r.Cells(ckb.Index).Value Then
                lDocumentos.Add(r.Tag)
            End If
        Next
        ' UpdateDocs is passed as the prompt's callback, so nothing is saved unless the user
        ' confirms.
        MyMsg.YN("Vai atualizar " & lDocumentos.Count & " documento(s), confirma?", AddressOf UpdateDocs)
    End Sub

    Private Sub UpdateDocs()
        For Each d In lDocumentos
            ' The date fields change only when their text parses as a date, but the number and
            ' type fields are always overwritten, so an empty box writes an empty value.
            If IsDate(txtDataLancamento.Text) Then d.DataDocGeral = CDate(txtDataLancamento.Text)
            d.NumeroDocGeral = txtRDF.Text.Trim
            d.NumeroDocDespesa = txtNumeroDocumentoDespesa.Text.Trim
            d.NumeroDocPagamento = txtNumeroDocumentoPagamento.Text
            d.TipoDocPagamento = cmbTipoDocumentoPagamento.SelectedValue
            If IsDate(txtDataDocumentoDespesa.Text) Then d.DataDocDespesa = CDate(txtDataDocumentoDespesa.Text)
            If IsDate(txtDataDocumentoPagamento.Text) Then d.DataDocPagamento = CDate(txtDataDocumentoPagamento.Text)
            d.Save()
        Next
        ' The form is closed and disposed before the callback runs, so the caller refreshes after
        ' this form is gone.
        Close()
        Dispose()
        refreshAction.Invoke()
    End Sub

    Private Sub ckbAll_CheckedChanged(sender As Object, e As EventArgs) Handles ckbAll.CheckedChanged
        ' The grid is hidden while every row's tick cell is set to the header checkbox value, then
        ' shown again once all rows match.
        DG.Visible = False
        For Each dgr As Gizmox.WebGUI.Forms.DataGridViewRow In DG.Rows
            dgr.Cells(ckb.Index).Value = ckbAll.Checked
        Next
        DG.Visible = True

    End Sub
End Class
