' Telerik report whose constructor applies shared settings, fills SubReportDespesaPorTurma with a
' SubDespesaPorTurmaAnual built from the table rows and two hide flags, then binds the whole Dados
' object as its data source.
Partial Public Class DespesaPorTurmaAnual
    Inherits Telerik.Reporting.Report
    Public Sub New(dados As DespesaPorTurma.Dados)
        InitializeComponent()
        Utils.SetDadosComuns(Me)

        ' Runs after InitializeComponent, which creates the designer field
        ' SubReportDespesaPorTurma that this call fills.
        SetSubDespesaPorTurma(dados.DadosTabela, dados.EscondeIdade, dados.EscondeEscalao)

        Me.DataSource = dados
    End Sub

    Private Sub SetSubDespesaPorTurma(dadosTabela As List(Of SubDespesaPorTurma.Tabela), escondeIdade As Boolean, escondeEscalao As Boolean)
        Dim sub1 As New SubDespesaPorTurmaAnual(dadosTabela, escondeIdade, escondeEscalao)
        Utils.SetSubReport(SubReportDespesaPorTurma, sub1)
    End Sub
End Class
