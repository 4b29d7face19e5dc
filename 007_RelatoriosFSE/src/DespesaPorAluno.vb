Imports Telerik.Reporting
Partial Public Class DespesaPorAluno
	''' <summary>
	''' Cria a classe de dados do relatório
	''' </summary>
	Public Class Dados
		''' <summary>
		''' Dados do cabeçalho
		''' </summary>
		Public Property NomeEscola As String
		''' <summary>
		''' Titulo do relatório
		''' </summary>
		Public Property Titulo As String
		''' <summary>
		''' Eixo
		''' </summary>
		Public Property Eixo As String
		''' <summary>
		''' Tipo de intervenção
		''' </summary>
		Public Property TipoIntervencao As String
		''' <summary>
		''' Número do projeto
		''' </summary>
		Public Property NumeroProjeto As String
		''' <summary>
		''' Ano turma
		''' </summary>
		Public Property AnoTurma As String
		''' <summary>
		''' Mês de reporte
		''' </summary>
		Public Property Mes As String
		''' <summary>
		''' Curso
		''' </summary>
		Public Property Curso As String
		''' <summary>
		''' Aluno
		''' </summary>
		Public Property Aluno As String
		''' <summary>
		''' NIF
		''' </summary>
		Public Property NIF As String
		''' <summary>
		''' NIB
		''' </summary>
		Public Property NIB As String
		''' <summary>
		''' Titulo da tabela
		''' </summary>
		Public Property NomeRelatorio As String
		''' <summary>
		''' Dados da tabela
		''' </summary>
		Public Property DadosTabela As New List(Of Tabela)
		''' <summary>
		''' Esta é a classe de dados usada para Tabela
		''' </summary>
		Public Class Tabela
			''' <summary>
			''' Coluna 1
			''' </summary>
			Public Property Col1 As String
			''' <summary>
			''' Coluna 2
			''' </summary>
			Public Property Col2 As Double
		End Class
	End Class
	''' <summary>
	''' Builds the report over one Dados object. Table3 lists DadosTabela, and its total row sums
	''' Col2 to two decimals, so lines of 12.5 and 30 give 42.50. A Nothing argument fails at
	''' dados.NomeRelatorio.
	''' </summary>
	Public Sub New(ByVal dados As Dados)
		MyBase.New()
		' Must come first, because it creates txtNomeMod and the other items the next lines use.
		Me.InitializeComponent()
		Utils.SetDadosComuns(Me)
		' Set as a fixed value rather than a field expression, so the footer shows NomeRelatorio
		' exactly as given.
		txtNomeMod.Value = dados.NomeRelatorio
		'
		' Diz ao relatório a classe de dados que implementamos
		Me.DataSource = dados
	End Sub
End Class
