Partial Public Class SubDespesaPorTurma
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Lists one line per trainee with the month's total, and the sum of the totals below. The
    ''' value column is headed by the month's name; the two flags hide the age and bracket cells.
    ''' </summary>
    Public Sub New(dados As List(Of Tabela), mes As String, escondeIdade As Boolean, escondeEscalao As Boolean)
        InitializeComponent()

        txtValorCabecalho.Value = mes
        txtIdadeCabecalho.Style.Visible = Not escondeIdade
        txtIdade.Style.Visible = Not escondeIdade
        txtEscalaoCabecalho.Style.Visible = Not escondeEscalao
        txtEscalao.Style.Visible = Not escondeEscalao

        ' The table's rows; the line number comes from the row's position, not from Numero.
        Table1.DataSource = dados
    End Sub

    ''' <summary>
    ''' One trainee's line. Property names are bound by name in the table's expressions
    ''' (Fields.Nome, Fields.Total, Fields.Janeiro ...), so renaming one breaks that binding.
    ''' There is no August: no expenses fall in it.
    ''' </summary>
    Public Class Tabela
        Public Property Numero As Integer
        Public Property NIF As String
        Public Property Nome As String
        Public Property NIB As String
        Public Property Escalao As String
        Public Property Mes As String
        Public Property Idade As Integer
        Public Property Total As Double

        Public Property Janeiro As Double
        Public Property Fevereiro As Double
        Public Property Marco As Double
        Public Property Abril As Double
        Public Property Maio As Double
        Public Property Junho As Double
        Public Property Julho As Double
        Public Property Setembro As Double
        Public Property Outubro As Double
        Public Property Novembro As Double
        Public Property Dezembro As Double
    End Class
End Class
