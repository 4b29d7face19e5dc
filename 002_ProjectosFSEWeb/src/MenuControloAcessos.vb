' Lists the access records of a user chosen from a combo, or of a date, in a grid, and exports
' that grid as an Excel download. PopulateForm must run first. It sets Inicio, fills the combo
' from the users returned for the "ConexaoUtilizadores" connection setting, then clears Inicio so
' later selections run queries. Each grid row keeps its record in Tag, and the export reads those
' records rather than the cell text.
Imports System.Data.SqlClient
Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MembershipRolesProfiles
Imports Gizmox.WebGUI.Forms


Public Class MenuControloAcessos : Inherits MilaLia.Core.Web.UserControlBase

    Dim ServicoUtilizador As New GestaoAcessosFSE
    ''' <summary>
    ''' True while PopulateForm fills the form. Both handlers return early while it is set, so
    ''' binding the combo runs no query.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' Print control used by the last export, removed when the next export starts.
    ''' </summary>
    Dim JPrintExportacao As JPrint

#Region "Formulário"

    Private Sub PreencheComboUtilizadores()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        Dim DicionarioLista As Dictionary(Of Integer, String) = ServicoUtilizador.DaListaUtilizadoresUsaramPrograma(System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores"))
        For Each ID In DicionarioLista.Keys
            dt.Rows.Add(ID, DicionarioLista(ID))
        Next
        dt.AcceptChanges()

        cmbUtilizadores.DisplayMember = "Descricao"
        cmbUtilizadores.ValueMember = "ID"
        ' The rows are bound sorted by Descricao. Clearing SelectedItem afterwards leaves no user
        ' chosen until the operator picks one.
        cmbUtilizadores.DataSource = dt.Sort("Descricao")
        cmbUtilizadores.SelectedItem = Nothing
    End Sub

#End Region ' Formulário

#Region "Métodos"

    Private Sub PreencheTabela(ByVal Lista As List(Of DALDTOs.DTOControloAcesso))
        Me.Cursor = Cursors.WaitCursor
        DGControloAcessos.Clear()
        For Each Item In Lista
            DGControloAcessos.Rows.Add(Item.Nome_Utilizador, Item.Tipo_Utilizador, Item.Endereco_IP, Item.Data_Entrada, Item.Data_Saida)
            ' The export casts this Tag back to the record. A row added without it would make
            ' btEx_Click fail on that row.
            DGControloAcessos.LastRow.Tag = Item
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        DGControloAcessos.Clear()

        PreencheComboUtilizadores()

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

#End Region ' Métodos

#Region "Controlos"

    Private Sub cmbUtilizadores_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbUtilizadores.SelectedValueChanged
        ' Returns while the form is still loading or when nothing is selected, for example after
        ' the combo is rebound.
        If Inicio Or cmbUtilizadores.SelectedItem Is Nothing Then Return
        Dim ListaAcessos As List(Of DALDTOs.DTOControloAcesso) = ServicoUtilizador.DaListaAcessosUtilizador(cmbUtilizadores.SelectedValue, System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores"))
        PreencheTabela(ListaAcessos)
    End Sub

    Private Sub btCriarUtilizador_Click(sender As Object, e As EventArgs) Handles btCriarUtilizador.Click
        ' Nothing is queried until loading ends and the picker holds a date value.
        If Inicio Or Not IsDate(dtpData.Value) Then Return
        Dim ListaAcessos = ServicoUtilizador.DaListaAcessosUtilizador(dtpData.Value, System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores"))
        PreencheTabela(ListaAcessos)
    End Sub

    Private Sub btEx_Click(sender As Object, e As EventArgs) Handles btEx.Click
        Dim dt As New DataTable
        dt.Columns.Add("NomeUtilizador", GetType(String))
        dt.Columns.Add("Perfil", GetType(String))
        dt.Columns.Add("Endereço IP", GetType(String))
        dt.Columns.Add("Data Entrada", GetType(String))
        dt.Columns.Add("Data Saida", GetType(String))
        dt.AcceptChanges()

        For Each Linha As DataGridViewRow In DGControloAcessos.Rows
            Dim Item As DALDTOs.DTOControloAcesso = CType(Linha.Tag, DALDTOs.DTOControloAcesso)
            dt.Rows.Add(Item.Nome_Utilizador, Item.Tipo_Utilizador, Item.Endereco_IP, Item.Data_Entrada, Item.Data_Saida)
        Next

        ' Drops the hidden print control of the previous export so that repeated exports keep only
        ' one on the form.
        If JPrintExportacao IsNot Nothing Then
            Me.Controls.Remove(JPrintExportacao)
            JPrintExportacao.Dispose()
        End If
        Dim _JPrint As New JPrint With {.Visible = False}
        JPrintExportacao = _JPrint
        Me.Controls.Add(_JPrint)
        ' Every column was built as text, so dates reach the spreadsheet in their string form.
        _JPrint.Print(dt.ExportToExcel, "Acessos.xls", MilaLia.Core.Shared.DownloadContentType.Excel)

    End Sub

#End Region
    
End Class
