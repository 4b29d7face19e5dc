' A user control that lists the trainers of the active project in a grid and lets the user add,
' open, remove and search them. On load it subscribes to three bus messages: a saved trainer
' reloads the grid, a project change reruns PopulateForm, and a search message reorders or selects
' rows. PopulateForm must run before the grid is filled, because it sets the _proj field that
' PreencheDGFormadores reads. lFormadores holds the loaded trainers, and each grid row's Tag holds
' its FormadorView.
Imports MilaLia.Core.Web
Imports MilaLia.Core.Bus
Imports  MilaLia.Core.Web.Style
Imports ProjectosFSE.Web.Message
Imports Gizmox.WebGUI.Forms

Public Class ListaFormadores
    Inherits UserControlBase
    Implements IHandle(Of FormadorSaved)
    Implements IHandle(Of PesquisaEfectuada)
    Implements IHandle(Of ProjectoChanged)

    ''' <summary>
    ''' Both are copied from SessionData on each PopulateForm.
    ''' </summary>
    Private _medida As DAL.Medida
    Private _proj As DAL.Projecto
    Private sFormadores As New DAL.FormadoresServices
    Private lFormadores As New List(Of Dto.FormadorView)

    Private Sub ListaFormadores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Subscription happens on Load, so messages sent before the control loads are not handled
        ' here.
        WeakReferenceBus.Instance.Register(Of FormadorSaved)(Me)
        WeakReferenceBus.Instance.Register(Of PesquisaEfectuada)(Me)
        WeakReferenceBus.Instance.Register(Of ProjectoChanged)(Me)
        Styler.ForceApply(Me)
    End Sub


    Public Sub PopulateForm()
        ''==================================================================
        'para que nao haja erros devido a ser reusado...
        CmdAdicionarFormador.Enabled = True
        CmdRemoverFormador.Enabled = True
        CmdAdicionarFormador.Visible = True
        ''==================================================================

        _medida = SessionData.MedidaCorrente
        _proj = SessionData.ProjectoActivo

        ' And binds tighter than Or, so the last group hides the button for medida 4 with TemEFA,
        ' or for medida 9 whatever the flags are; e.g. Pk_Medida = 9 with TemEFA false still hides
        ' it.
        If (_medida.Pk_Medida = 1 And ApplicationHelper.GetFromApplication.TemProfissional) OrElse (_medida.Pk_Medida = 2 And ApplicationHelper.GetFromApplication.TemCEF) OrElse (ApplicationHelper.GetFromApplication.TemEFA And _medida.Pk_Medida = 4 Or _medida.Pk_Medida = 9) Then
            CmdAdicionarFormador.Visible = False
        End If

        ' With no active project the grid is emptied and the fill is skipped.
        If _proj Is Nothing Then
            DGFormadores.Clear
            Exit Sub
        End If

        PreencheDGFormadores()
    End Sub

    Private Sub PreencheDGFormadores()
        ' If the service returns Nothing, the grid keeps its previous rows.
        lFormadores = sFormadores.GetListaFormadoresDoProjecto(_proj)

        If lFormadores IsNot Nothing Then
            DGFormadores.Clear
            ' Vinculos are loaded once per fill and matched by Pk_Vinculo; an unmatched value
            ' shows as empty text.
            Dim lVinculos = (New DAL.VinculoCollection().Load()).ToList

            For Each item In lFormadores
                Dim vinculo As Integer = item.Vinculo
                Dim independente = "Não"
                If item.Independente = True Then
                    independente = "Sim"
                End If
                ' Tipo 2 shows as foreign; any other value shows as national.
                Dim tipo = "N - Nacional"
                If item.Tipo = 2 Then
                    tipo = "E - Estrangeiro"
                End If
                Dim vinc As String = ""
                Dim v = lVinculos.Find(Function(x) x.Pk_Vinculo = vinculo)
                If v IsNot Nothing Then
                    vinc = v.Designacao
                End If

                ' Values must follow the grid's column order; FazPesquisa reads cell 0 as the name
                ' and cell 1 as the document number.
                DGFormadores.Rows.Add(item.Nome, item.NumeroDocIdentificacao, item.Nif, tipo, independente, vinc, item.NumeroCAP, item.ValidadeCAP, item.Morada, item.CodigoPostal, item.Telefone, item.Telemovel, item.Email)
                ' The Tag carries the view object that removal and double-click read back.
                DGFormadores.LastRow.Tag = item
            Next

            DGFormadores.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)

        End If
    End Sub

    ''' <summary>
    ''' Hides or shows every detail column; the name column is not touched.
    ''' </summary>
    Public Sub SetRGPD(visivel As Boolean)
        '' apagar ou por visibles
        'Nome será sempre visivel

        dgtDocIdent.Visible = visivel
        dgtNIF.Visible = visivel
        dgtTipo.Visible = visivel
        dgtIndep.Visible = visivel
        dgtVinculo.Visible = visivel
        dgtCap.Visible = visivel
        dgtValCap.Visible = visivel
        dgtMorada.Visible = visivel
        dgtCodPostal.Visible = visivel
        dgtTelefone.Visible = visivel
        dgtTelefone.Visible = visivel
        dgtTelemovel.Visible = visivel
        dgtMail.Visible = visivel
    End Sub

    ''' <summary>
    ''' Returns the list instance loaded by the last fill, not a copy.
    ''' </summary>
    Public Function GetInfoParaLogRGPD() As List(Of Dto.FormadorView)
        Return lFormadores
    End Function

    Public Sub CmdRemoverFormador_Click(sender As Object, e As EventArgs) Handles CmdRemoverFormador.Click
        ''apagar form no DB
        If DGFormadores.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar um formador antes de apagar!")
            Exit Sub
        End If

        ' The actual deletion runs in ApagarFormador only after the user confirms.
        MyMsg.YN("Tem a certeza que quer apagar este formador?", AddressOf ApagarFormador)

    End Sub

    Private sub ApagarFormador()
        ' Uses the row that is current when the confirmation callback runs.
        Dim currRow As DataGridViewRow = DGFormadores.CurrentRow
        Dim frm As Dto.FormadorView = currRow.Tag

        ' The database delete runs first, then the same object is removed from the list and its
        ' row from the grid.
        sFormadores.DeleteFormador(frm.idFormador)
        lFormadores.Remove(frm)
        DGFormadores.Rows.Remove(currRow)
    End sub

    Private Sub CmdAdicionarFormador_Click(sender As Object, e As EventArgs) Handles CmdAdicionarFormador.Click
        Dim ver As New J_Formador()
        ' Nothing opens the editor for a new trainer; if it has no class items the dialog is not
        ' shown.
        ver.PopulateForm(Nothing)
        If ver.ListaTurmas.Items.Count = 0 Then
            MyMsg.W("Não existem cursos.")
            Exit Sub
        End If
        ver.ShowDialog()
    End Sub

#Region "Bus IHandle"

    Public ReadOnly Property Identity As String Implements MilaLia.Core.Bus.IHandle(Of ProjectosFSE.Web.Message.FormadorSaved).Identity, MilaLia.Core.Bus.IHandle(Of ProjectosFSE.Web.Message.PesquisaEfectuada).Identity, MilaLia.Core.Bus.IHandle(Of ProjectosFSE.Web.Message.ProjectoChanged).Identity
        Get
            ' The same session id serves as identity for all three message types.
            Return SessionId
        End Get
    End Property

    Public Sub React(message As FormadorSaved) Implements IHandle(Of FormadorSaved).React
        PreencheDGFormadores()
    End Sub

    Public Sub React1(message As PesquisaEfectuada) Implements IHandle(Of PesquisaEfectuada).React
        FazPesquisa(message.Texto)
    End Sub

    Private Sub FazPesquisa(TextoProcura As String)
        Dim i As Integer = 0
        ' Numeric text must equal the lowercased document number exactly, and a match is moved to
        ' the top and selected. Other text is matched case-insensitively inside the name, and
        ' matches are moved to positions 0, 1, 2 in the order found; e.g. "ana" matching rows 3
        ' and 7 moves them to 0 and 1.
        For Each row As DataGridViewRow In DGFormadores.Rows
            Dim docident As String = Convert.ToString(row.Cells(1).Value).ToLower
            Dim Nome As String = Convert.ToString(row.Cells(0).Value).ToLower

            If IsNumeric(TextoProcura) Then
                ' pesquisa por Nº Doc Ident
                If docident = TextoProcura Then
                    DGFormadores.MoveRowAndSelect(row.Index, 0)
                End If
            Else
                If Nome.Contains(TextoProcura.ToLower) Then
                    DGFormadores.MoveRow(row.Index, i)
                    i += 1
                End If
            End If
        Next
    End Sub

    Public Sub React2(message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        PopulateForm()
    End Sub


    Private Sub DGFormadores_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFormadores.CellDoubleClick
        Dim lbTag As Dto.FormadorView = DGFormadores.CurrentRow.Tag
        ' The view is mapped to the data entity the editor dialog works with.
        Dim formador As DAL.Formador = lbTag.MapToDal

        Dim frm As New J_Formador()
        frm.PopulateForm(formador)
        frm.ShowDialog()
    End Sub

#End Region

    Public Function GetDataTable() As System.Data.DataTable
        ' Builds a DataTable whose columns are named by the grid's header texts.
        Return DGFormadores.ToDataTableByHeaderText(False)
    End Function
End Class
