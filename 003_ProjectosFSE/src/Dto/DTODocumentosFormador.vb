' Carries one trainer's monthly payment figures as a flat set of auto-implemented properties. The
' constructor takes every value in one call and assigns each one to a property. No amount is
' computed or cross-checked here. Totals such as TotalRefeicao, TotalHoras and TotalImputado must
' therefore already agree with their parts when they are passed in.
Imports Microsoft.VisualBasic
Imports System.Web

Namespace Dto
	Public Class DTODocumentosFormador

		Public Sub New(ByVal nome As String, ByVal valorVencimento As Double, ByVal taxa As Double, ByVal valorTaxa As Double, ByVal valorDiaRefeicao As Double, ByVal numDiaRefeicao As Double,
		   ByVal valorTotalRefeicao As Double, ByVal numHorasSemanais As Double, ByVal custoHora As Double, ByVal numHorasLectivas As Double, ByVal numHorasNaoLectivas As Double, ByVal numTotalHoras As Double,
		   ByVal valTotalImportado As Double, ByVal tipoFormador As String, ByVal anoDoc As Integer, ByVal mesDoc As Integer, ByVal dataDoc As Date, ByVal idProf As Integer)

			' Parameter order differs from assignment order. The identifier, year, month and date
			' come last in the signature but are set first, so positional callers must follow the
			' signature.
			Me.IDProfessor = idProf
			Me.Ano = anoDoc
			Me.NumMes = mesDoc
			Me.DataPagamento = dataDoc
			Me.NomeFormador = nome
			Me.Vencimento = valorVencimento
			Me.TaxaCGASSADSE = taxa
			Me.ValorCGASSADSE = valorTaxa
			Me.ValorDiaSubRefeicao = valorDiaRefeicao
			Me.NumeroDiasRefeicao = numDiaRefeicao
			Me.TotalRefeicao = valorTotalRefeicao
			Me.HorasSemanais = numHorasSemanais
			Me.CustoHoraPOPH = custoHora
			Me.HorasLectivas = numHorasLectivas
			Me.HorasNaoLectivas = numHorasNaoLectivas
			Me.TotalHoras = numTotalHoras
			' The value of valTotalImportado is copied unchanged into TotalImputado.
			Me.TotalImputado = valTotalImportado
			Me.Tipo = tipoFormador
		End Sub
        Public Property IDProfessor As Integer
        Public Property DataPagamento As Date
        Public Property NumMes As Integer
        Public Property Ano As Integer
        Public Property NomeFormador As String
        Public Property Vencimento As Double
        Public Property TaxaCGASSADSE As Double
        Public Property ValorCGASSADSE As Double
        Public Property ValorDiaSubRefeicao As Double
        ''' <summary>
        ''' The day count is a Double, so fractional day values pass through without rounding.
        ''' </summary>
        Public Property NumeroDiasRefeicao As Double
        Public Property TotalRefeicao As Double
        Public Property HorasSemanais As Double
        Public Property CustoHoraPOPH As Double
        Public Property HorasLectivas As Double
        Public Property HorasNaoLectivas As Double
        Public Property TotalHoras As Double
        Public Property TotalImputado As Double
        Public Property Tipo As String

	End Class

End Namespace
