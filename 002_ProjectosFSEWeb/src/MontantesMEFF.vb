' Lists the amounts received for the active project in a grid, shows their total scaled by the
' project's FSE percentage, and lets the user add, edit or delete entries. PopulateForm takes the
' measure and project from session data and either clears and disables the controls or fills the
' grid through FillDGMontantesRecebidos. That method also stores the scaled total for reporting
' and raises PassaValorTotal. Every add, edit or delete reloads the grid afterwards. A
' ProjectoChanged message from the bus repopulates the control.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Domain
Imports MilaLia.Core.Ext
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.Web.Message

Public Class MontantesMEFF
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IHandle(Of ProjectoChanged)

    Dim _Medida As Medida
    Dim _Projecto As Projecto

    Public Delegate Sub PassaValorTotalEventHandler(ByVal val As Double)

    Public Event PassaValorTotal As PassaValorTotalEventHandler

    Public Sub PopulateForm()
        Style.Styler.ForceApply(Me)

        _Medida = SessionData.MedidaCorrente
        _Projecto = SessionData.ProjectoActivo

        ' With no active project the grid and total are emptied and both buttons are disabled, so
        ' no add or delete can run without a project key.
        If _Projecto Is Nothing Then
            dgtValorMEFF.Clear()
            txttotal.Text = ""
            CmdAdicionarRegisto.Enabled = False
            CmdRemoverRegisto.Enabled = False
            Exit Sub
        Else
            CmdAdicionarRegisto.Enabled = True
            CmdRemoverRegisto.Enabled = True
            lblPercent.Text = CStr(SessionData.ProjectoActivo.PercentagemFSE) & "%"
            FillDGMontantesRecebidos()
        End If
    End Sub

    Private Sub FillDGMontantesRecebidos()
        dgtValorMEFF.Clear()

        Dim Total As Double

        Dim service As ExecucaoFinanceiraService = New ExecucaoFinanceiraService()
        For Each item As ValoresMEFF In service.GetAllMontantesRecebidosMEFF(_Projecto.Pk_Projecto)
            ' adiciono a linha
            Me.dgtValorMEFF.Rows.Add(item.Data, item.Valor)
            Total += item.Valor
            ' Each row keeps its ValoresMEFF in Tag, so the delete and edit handlers recover the
            ' record from the selected row.
            dgtValorMEFF.LastRow.Tag = item
        Next

        ' The sum is scaled by the percentage and rounded to two places, e.g. 1234.567 at 50%
        ' gives 617.2835, rounded to 617.28.
        Dim subtotal As Double = Math.Round(Total * SessionData.ProjectoActivo.PercentagemFSE / 100, 2)
        ReportingHelper.Reporting_Total_Recebido = CDbl(Format(subtotal, "0.00"))

        txttotal.Text = Format(subtotal, "0.00")

        RaiseEvent PassaValorTotal(subtotal)
    End Sub

    Public Sub CmdRemoverRegisto_Click(sender As Object, e As EventArgs) Handles CmdRemoverRegisto.Click
        If dgtValorMEFF.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar um valor antes de o apagar!")
            Exit Sub
        End If

        ' Apagate is passed as the prompt's callback; the deletion happens there, not in this
        ' handler.
        MyMsg.YN("Tem a certeza que pretende apagar montante recebido?",
                   AddressOf Apagate)
    End Sub

    Private Sub Apagate()
        ' Reads the selected row when the callback runs, so the record deleted is the one selected
        ' at that moment.
        Dim r As ValoresMEFF = dgtValorMEFF.CurrentRow.Tag
        Dim srv As ExecucaoFinanceiraService = New ExecucaoFinanceiraService()
        srv.DeleteDadosMEFF(r.Pk_ValoresMEFF)

        Me.PopulateForm()
    End Sub

    Private Sub CmdAdicionarRegisto_Click(sender As Object, e As EventArgs) Handles CmdAdicionarRegisto.Click
        Dim frm = New J_InserirValorMEFF()
        frm.PopulateForm(Me._Projecto)

        ' Closing the dialog reloads through PopulateForm, re-reading the session project.
        AddHandler frm.FormClosed, Sub() RefreshListaMontantesRecebidos()
        frm.ShowDialog()
    End Sub

    Private Sub RefreshListaMontantesRecebidos()
        Me.PopulateForm()
    End Sub

    Private Sub DGMontantesRecebidos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgtValorMEFF.CellDoubleClick

        If dgtValorMEFF.CurrentRow Is Nothing Then Exit Sub

        Dim mrc As DAL.ValoresMEFF = dgtValorMEFF.CurrentRow.Tag
        Dim frm As New J_InserirValorMEFF With {.ValoresMEFF = mrc}
        frm.PopulateForm(_Projecto)
        ' The edit path reloads only the grid, on Disposed, without re-reading session data.
        AddHandler frm.Disposed, Sub()
                                     FillDGMontantesRecebidos()
                                 End Sub

        frm.ShowDialog()
    End Sub


    Public ReadOnly Property Identity As String Implements IHandle(Of ProjectoChanged).Identity
        Get
            Return MyBase.SessionId
        End Get
    End Property

    Public Sub React(message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        Me.PopulateForm()
    End Sub

    Private Sub MontantesRecebidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Registers this control so React is called when a ProjectoChanged message is published;
        ' Identity supplies the session id for it.
        WeakReferenceBus.Instance().Register(Of ProjectoChanged)(Me)

        ' Sizes and offsets the total box so it sits beneath the value column.
        txttotal.Width = dgtValor.Width
        txttotal.Left = dgtValorMEFF.Left + dgtData.Width

    End Sub

End Class
