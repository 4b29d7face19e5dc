Imports Gizmox.WebGUI.Forms
Imports Xunit

Public Class ArranqueTests

    <Fact>
    Public Sub OArranqueMostraOLoginComONomeDaEscolaEAVersaoDaBaseDeDados()
        ' Fresh empty databases and a new session, with no login, so the first window the host
        ' starts is checked as the program's start shows it.
        Ambiente.NovoArranque()
        Dim janela = Host.Start(Nothing)
        janela.Show()

        Dim login = Assert.IsType(Of ProjectosFSE.Web.NewLogin)(janela)
        Assert.Equal("Escola Profissional do Minho", login.LblNomeEscola.Text)
        ' The label must read: digits, a dot and three digits, an r with a revision, then a
        ' database version above zero in brackets.
        Assert.Matches("^\d+\.\d{3} r\d+ \(BD: [1-9]\d*\)$", login.LblVersao.Text)
        Ambiente.FechaJanelas()
    End Sub

End Class
