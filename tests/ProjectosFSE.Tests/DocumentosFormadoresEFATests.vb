Imports System.Reflection
Imports ProjectosFSE.Web
Imports Xunit
Imports WF = System.Windows.Forms

''' <summary>
''' The trainers' salary charges of an adult-education (EFA) project, as a new user reaches them:
''' log in, synchronise the project from the suite, then recalculate the month in Documentos.
''' </summary>
Public Class DocumentosFormadoresEFATests

    ''' <summary>
    ''' February of the sample EFA-E class: José Carlos Barbosa gave two 19:00-22:00 sessions; his
    ''' EFA-P session that month belongs to another class and stays out.
    ''' </summary>
    <Fact>
    Public Sub RecalculoDoEFAContaAsHorasDosSumariosDaTurma()
        Ambiente.Entra("admin", "admin123!")
        WF.Application.RaiseIdle(EventArgs.Empty)
        Dim inicial = Ambiente.Janelas(Of Inicial)().Single()
        Dim projetos = Acha(Of MenuProjectos)(inicial)
        DirectCast(DirectCast(projetos.MenuMedidas1, WF.Control).Controls.Find("btnEFA_E", True).Single(), WF.Button).PerformClick()
        projetos.ListaProjectos1.btnSincronisacao.PerformClick()
        Ambiente.Janelas(Of JPedidoDeDatas)().Single().CmdGravar.PerformClick()
        Dim fim = Now.AddSeconds(120)
        Do Until Ambiente.Janelas(Of MyOwnMessageBox)().Any() OrElse Now > fim
            WF.Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.Equal("Os dados foram sincronizados com sucesso!", Ambiente.Janelas(Of MyOwnMessageBox)().Single().LblMessageText.Text)
        Ambiente.Janelas(Of MyOwnMessageBox)().Single().Close()

        GetType(WF.Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Acha(Of BarraMenu)(inicial).LblDocumentos, {EventArgs.Empty})
        Dim docs = Acha(Of MenuDocumentosGlobal)(inicial)
        docs.TabControl1.SelectedIndex = docs.tabFormadores.TabIndex
        Dim tab = Acha(Of TabDocFormadores)(docs)
        tab.cmbAno.SelectedValue = SessionData.ProjectoActivo.DataInicio.Year
        tab.cmbMes.SelectedValue = 2
        tab.CmdRecalcular.PerformClick()

        Dim linha = tab.DGListaImputacoes.Rows.Cast(Of WF.DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "José Carlos Barbosa")
        Assert.Equal("6", CStr(linha.Cells(9).FormattedValue))
        Ambiente.FechaJanelas()
    End Sub


End Class
