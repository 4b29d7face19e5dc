Partial Public Class SubDespesaPorTurmaAnual
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Lists one line per trainee with the value of each month of the school year (September to
    ''' July) and the year's total, and the sums of every column below. The two flags hide the age
    ''' and bracket cells.
    ''' </summary>
    Public Sub New(dados As List(Of SubDespesaPorTurma.Tabela), escondeIdade As Boolean, escondeEscalao As Boolean)
        InitializeComponent()

        txtIdadeCabecalho.Style.Visible = Not escondeIdade
        txtIdade.Style.Visible = Not escondeIdade
        txtEscalaoCabecalho.Style.Visible = Not escondeEscalao
        txtEscalao.Style.Visible = Not escondeEscalao

        Table1.DataSource = dados
    End Sub
End Class
