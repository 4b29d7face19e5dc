' Builds the report of spending per class: the constructor applies shared settings, builds the
' subreport from the table rows, month and hide flags, then binds the whole Dados object as data
' source.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Partial Public Class DespesaPorTurma
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Dados must not be Nothing, because its properties are read before binding.
    ''' </summary>
    Public Sub New(dados As Dados)
        InitializeComponent()

        Call Utils.SetDadosComuns(Me)
        Call SetSubDespesaPorTurma(dados.DadosTabela, dados.Mes, dados.EscondeIdade, dados.EscondeEscalao)

        Me.DataSource = dados
    End Sub

    Private Sub SetSubDespesaPorTurma(dadosTabela As List(Of SubDespesaPorTurma.Tabela), mes As String, escondeIdade As Boolean, escondeEscalao As Boolean)
        Dim subReport As New SubDespesaPorTurma(dadosTabela, mes, escondeIdade, escondeEscalao)
        Call Utils.SetSubReport(SubReportDespesaPorTurma, subReport)
    End Sub

    Public Class Dados
        Public Property NomeEscola As String
        Public Property Titulo As String
        Public Property ImagemCabecalho As System.Drawing.Image
        Public Property Mes As String
        Public Property NomeRelatorio As String

        Public Property Observacoes As String
        Public Property Data As String
        Public Property ResponsavelFinanceiro As String
        Public Property EscondeIdade As Boolean
        Public Property EscondeEscalao As Boolean

        ''' <summary>
        ''' Starts as an empty list, so a fresh Dados gives the subreport zero rows rather than
        ''' Nothing.
        ''' </summary>
        Public Property DadosTabela As New List(Of SubDespesaPorTurma.Tabela)
    End Class

End Class
