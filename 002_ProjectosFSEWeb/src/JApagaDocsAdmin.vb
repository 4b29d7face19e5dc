' Shows trainer documents for one month and year in a grid with a tick column, then deletes the
' ticked ones. PopulateForm must run first: it stores the month and year and keeps each document
' in its row's Tag, which the delete click reads back.
Imports ProjectosFSE.Dto
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL
Imports MilaLia.Core

Public Class JApagaDocsAdmin
    Inherits FormBase

    Public Event DocumentosApagados()
    Private _mes, _ano As Integer


    Public Sub PopulateForm(ByVal listaDocumentos As List(Of DTODocumentosFormador), ByVal mes As Integer, ByVal ano As Integer)
        Style.Styler.ForceApply(Me)
        _mes = mes
        _ano = ano

        DGListaImputacoes.Clear()

        For Each documento In listaDocumentos
            DGListaImputacoes.Rows.Add(documento.NomeFormador, documento.Vencimento, documento.TotalImputado, False)
            ' Sorting reorders rows, so the document travels with its row rather than by index.
            DGListaImputacoes.LastRow.Tag = documento
        Next
        DGListaImputacoes.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        Dim listadocs As New List(Of DTODocumentosFormador)
        Dim conn As New BDConnFunctionsDocFormador
        For Each item As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaImputacoes.Rows
            If item.Cells(Me.dgtCkbApagar.Name).Value <> False Then
                listadocs.Add(item.Tag)
            End If
        Next

        ' With nothing ticked, nothing is deleted, the form stays open and no event fires.
        If listadocs.Count <> 0 Then
            conn.ApagaDocumentosAdmin(listadocs, _mes, _ano, SessionData.ProjectoActivo.Pk_Projecto)

            Me.Close()
            Me.Dispose()

            RaiseEvent DocumentosApagados()
        End If

    End Sub

End Class
