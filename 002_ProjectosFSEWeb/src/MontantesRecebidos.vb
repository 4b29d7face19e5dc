' Shows the amounts received for the session's active project in a grid, with their rounded total
' in a text box, and lets the user add, edit and delete them. PopulateForm is the entry point: it
' reads the current measure and project from session data, then either clears and locks the
' control or refills the grid. Refilling reads every amount from ExecucaoFinanceiraService and
' keeps each entity in its row's Tag for later handlers. It also publishes the total to
' ReportingHelper and through PassaValorTotal. Once Load registers the control on the message bus,
' each ProjectoChanged message reloads it.
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style


Public Class MontantesRecebidos
    Inherits UserControlBase
    Implements IHandle(Of ProjectoChanged)

#Region "Eventos"
    ''' <summary>
    ''' Carries the two-decimal total computed in FillDGMontantesRecebidos each time the grid is
    ''' refilled.
    ''' </summary>
    Public Event PassaValorTotal(ByVal Val As Double)
#End Region


#Region "Variáveis"
    Private _Medida As Medida
    Private _Projecto As Projecto
#End Region

    Public Sub PopulateForm()
        Styler.ForceApply(Me)
        _Medida = SessionData.MedidaCorrente
        _Projecto = SessionData.ProjectoActivo

        ' With no active project, the grid, the total and both buttons are reset, because adding
        ' or removing needs a project key.
        If _Projecto Is Nothing Then
            DGMontantesRecebidos.Clear()
            txttotal.Text = ""
            CmdAdicionarRegisto.Enabled = False
            CmdRemoverRegisto.Enabled = False
            Exit Sub
        End If


        CmdAdicionarRegisto.Enabled = True
        CmdRemoverRegisto.Enabled = True

        FillDGMontantesRecebidos()

    End Sub

    Private Sub FillDGMontantesRecebidos()
        DGMontantesRecebidos.Clear()
        Dim totalR As Double

        Dim dal As New ExecucaoFinanceiraService
        For Each onemontante As ProjectosFSE.DAL.MontantesRecebidos In dal.GetAllMontantesRecebidos(_Projecto.Pk_Projecto)

            DGMontantesRecebidos.Rows.Add(onemontante.Data, onemontante.Valor)
            totalR += onemontante.Valor
            ' The Tag holds the entity so that Apagate and the double-click editor can recover the
            ' row's key and data.
            DGMontantesRecebidos.LastRow.Tag = onemontante
        Next

        ' Rounding happens after summing: 100.256 plus 50 gives 150.256, which is shown and
        ' reported as 150.26.
        Dim TotalMontantesR As Double = Math.Round(totalR, 2)
        ReportingHelper.Reporting_Total_Recebido = Format(TotalMontantesR, "0.00")

        txttotal.Text = Format(TotalMontantesR, "0.00")
        RaiseEvent PassaValorTotal(TotalMontantesR)


    End Sub

    Public Sub CmdRemoverRegisto_Click(sender As Object, e As System.EventArgs) Handles CmdRemoverRegisto.Click
        If DGMontantesRecebidos.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar um montante antes de o apagar!")
            Exit Sub
        End If
        ' Deletion runs only after the user confirms, through the Apagate callback, which reads
        ' whatever row is current at that moment.
        MyMsg.YN("Tem a certeza que pretende apagar montante recebido?", AddressOf Apagate)
    End Sub

    Private Sub Apagate()
        Dim MontanteRecebido = CType(DGMontantesRecebidos.CurrentRow.Tag, ProjectosFSE.DAL.MontantesRecebidos)
        Dim dal As New ExecucaoFinanceiraService
        dal.DeleteDados(MontanteRecebido.Pk_MontantesRecebidos)
        PopulateForm()
    End Sub

    Private Sub CmdAdicionarRegisto_Click(sender As Object, e As EventArgs) Handles CmdAdicionarRegisto.Click
        Dim f As New J_InserirMontanteRecebido
        f.PopulateForm(_Projecto)
        AddHandler f.FormClosed, AddressOf RefreshListaMontantesRecebidos
        f.ShowDialog()
    End Sub

    Private Sub RefreshListaMontantesRecebidos()
        PopulateForm()
    End Sub

    Private Sub DGMontantesRecebidos_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGMontantesRecebidos.CellDoubleClick
        If DGMontantesRecebidos.CurrentRow Is Nothing Then Exit Sub
        Dim MontanteRecebido As ProjectosFSE.DAL.MontantesRecebidos = CType(DGMontantesRecebidos.CurrentRow.Tag, ProjectosFSE.DAL.MontantesRecebidos)
        Dim f As New J_InserirMontanteRecebido With {.MontanteRecebido = MontanteRecebido}
        f.PopulateForm(_Projecto)
        ' After an edit, only the grid is refilled on dispose, keeping the project already held in
        ' _Projecto.
        AddHandler f.Disposed, AddressOf FillDGMontantesRecebidos
        f.ShowDialog()
    End Sub


    Public ReadOnly Property Identity() As String Implements IHandle(Of ProjectoChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(ByVal message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        PopulateForm()
    End Sub

    Private Sub MontantesRecebidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WeakReferenceBus.Instance().Register(Me)
        ' Sizes and places the total box under the Valor column, offset from the grid's left edge
        ' by the Data column's width.
        txttotal.Width = dgtValor.Width
        txttotal.Left = DGMontantesRecebidos.Left + dgtData.Width
    End Sub
End Class
