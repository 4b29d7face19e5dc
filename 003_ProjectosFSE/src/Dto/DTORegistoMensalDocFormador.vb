' Records the year, month number and payment date for one monthly trainer document, using plain
' properties over private fields that the constructor fills.
Namespace Dto
Public Class DTORegistoMensalDocFormador
	''' <summary>
	''' There is no range check, so month numbers outside 1 to 12 are stored as given.
	''' </summary>
	Public Sub New(ByVal valAno As Integer, ByVal nMes As Integer, ByVal data As Date)
		_Ano = valAno
		_NumMes = nMes
		_DataPagamento = data
	End Sub

	Private _Ano As Integer
	Private _NumMes As Integer
	Private _DataPagamento As Date

	Public Property Ano() As Integer
		Get
			Return _Ano
		End Get

		Set(ByVal Value As Integer)
			_Ano = Value
		End Set
	End Property


	Public Property NumMes() As Integer
		Get
			Return _NumMes
		End Get

		Set(ByVal Value As Integer)
			_NumMes = Value
		End Set
	End Property


	Public Property DataPagamento() As Date
		Get
			Return _DataPagamento
		End Get

		Set(ByVal Value As Date)
			_DataPagamento = Value
		End Set
	End Property
End Class

End Namespace
