' Shows a picker of the active project's trainers and hands the chosen one back to the caller.
' PopulateForm fills the grid from FormadoresServices, sorted by name, and stores each Formador
' object in its row's Tag. A double-click reads that Tag and publishes a FormadorEscolhido message
' on the WeakReferenceBus. It then closes and disposes the form and raises
' PassaFormadorSelecionado. Pressing Enter in the search box moves each matching row using the
' same Tags.
Imports MilaLia.Core.Web.Style
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Ext.Utils
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Web.Message
Imports ProjectosFSE.DAL

Public Class J_EscolheFormador
    Inherits MilaLia.Core.Web.FormBase
    Public Event PassaFormadorSelecionado(ByVal formador As Formador)
#Region "Novo"
    ''' <summary>
    ''' Applies the style first and then loads the rows, so styling is in place before the grid is
    ''' filled.
    ''' </summary>
    Public Sub PopulateForm()
        Styler.ForceApply(Me)
        PreencheFormadoresDoProjecto()
    End Sub
#End Region

#Region "Novo"
    Private Sub PreencheFormadoresDoProjecto()
        Dim ListaTodosOsFormadores As New FormadoresServices
        Dim Lista As FormadorCollection = ListaTodosOsFormadores.GetFormadoresParaDocumentosEventuais(SessionData.ProjectoActivo.Pk_Projecto)
        ' Clearing first means calling PopulateForm again replaces the rows instead of appending
        ' duplicates.
        DGFormandos.Clear()
        For Each formador As Formador In Lista
            DGFormandos.Rows.Add(formador.NumeroDocumentoIdentificacao, formador.Nome)
            ' The Tag is the only link from a row back to its Formador; the double-click and
            ' search handlers both cast it back.
            DGFormandos.LastRow.Tag = formador
        Next
        Me.DGFormandos.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)
    End Sub
#End Region

#Region "Event Handlers"

    Private Sub DGFormandos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFormandos.CellDoubleClick
        If DGFormandos.CurrentRow IsNot Nothing AndAlso e.RowIndex >= 0 Then
            Dim f As Formador = CType(DGFormandos.CurrentRow.Tag, Formador)
            ' The bus message is published before the form is closed; the event is raised only
            ' after Close and Dispose have run.
            WeakReferenceBus.Instance().Publish(New FormadorEscolhido(SessionId, f))
            Me.Close()
            Me.Dispose()
            RaiseEvent PassaFormadorSelecionado(f)
        End If
    End Sub
#End Region

    Private Sub txtPesquisa_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPesquisa.EnterKeyDown
        Dim strPesquisa As String
        If txtPesquisa.Text <> "" Then
            strPesquisa = Trim(txtPesquisa.Text)
            ' The length check runs after trimming, so "  ab " becomes "ab", has length 2 and gets
            ' the warning.
            If strPesquisa.Length < 3 Then
                MyMsg.W("O Texto de pesquisa tem que ter no minimo 3 caracteres!")
                Exit Sub
            End If

            Dim dgr As DataGridViewRow
            For Each dgr In DGFormandos.Rows
                Dim formador As Formador = CType(dgr.Tag, Formador)
                ' Numeric text needs an exact match on the identification number, so "123" does
                ' not match "1234". Other text matches any name containing it, and that comparison
                ' is case-sensitive.
                If IsNumeric(strPesquisa) Then
                    If formador.NumeroDocumentoIdentificacao = strPesquisa Then
                        DGFormandos.MoveRowAndSelect(dgr.Index, 0)
                    End If
                ElseIf formador.Nome.Contains(strPesquisa) Then
                    DGFormandos.MoveRowAndSelect(dgr.Index, 0)
                End If

            Next
        End If
    End Sub
End Class
