' Holds one access-control record as a plain data carrier. The constructor fills all seven values
' in a single call. Each property then reads or replaces its private backing field directly, with
' no checks or conversion between the caller and the stored value.
Namespace DALDTOs
Public Class DTOControloAcesso


	Public Sub New(ByVal PKControloAcesso As Integer, ByVal FKUtilizador As Integer, ByVal TipoUtilizador As String,
				   ByVal NomeUtilizador As String, ByVal EnderecoIP As String, ByVal DataEntrada As String, ByVal DataSaida As String)

		' Each argument is copied straight into its backing field. Nothing is validated, so
		' Nothing strings and zero or negative keys are kept exactly as given.
		_PK_ControloAcesso = PKControloAcesso
		_FK_Utilizador = FKUtilizador
		_Tipo_Utilizador = TipoUtilizador
		_Nome_Utilizador = NomeUtilizador
		_Endereco_IP = EnderecoIP
		' Entry and exit times are stored as strings rather than dates, so any parsing, formatting
		' or ordering of them is left to the code that reads these properties.
		_Data_Entrada = DataEntrada
		_Data_Saida = DataSaida

	End Sub

	Public Property PK_ControloAcesso() As Integer
		Get
			Return _PK_ControloAcesso
		End Get
		Set(value As Integer)
			_PK_ControloAcesso = value
		End Set
	End Property

	Public Property FK_Utilizador As Integer
		Get
			Return _FK_Utilizador
		End Get
		Set(value As Integer)
			_FK_Utilizador = value
		End Set
	End Property

	Public Property Tipo_Utilizador As String
		Get
			Return _Tipo_Utilizador
		End Get
		Set(value As String)
			_Tipo_Utilizador = value
		End Set
	End Property

	Public Property Nome_Utilizador As String
		Get
			Return _Nome_Utilizador
		End Get
		Set(value As String)
			_Nome_Utilizador = value
		End Set
	End Property

	Public Property Endereco_IP As String
		Get
			Return _Endereco_IP
		End Get
		Set(value As String)
			_Endereco_IP = value
		End Set
	End Property

	Public Property Data_Entrada As String
		Get
			Return _Data_Entrada
		End Get
		Set(value As String)
			_Data_Entrada = value
		End Set
	End Property

	Public Property Data_Saida As String
		Get
			Return _Data_Saida
		End Get
		Set(value As String)
			_Data_Saida = value
		End Set
	End Property

	''' <summary>
	''' These backing fields are declared after the properties that use them, which Visual Basic
	''' allows. They are assigned only by the constructor and the property setters.
	''' </summary>
	Private _PK_ControloAcesso As Integer
	Private _FK_Utilizador As Integer
	Private _Tipo_Utilizador As String
	Private _Nome_Utilizador As String
	Private _Endereco_IP As String
	Private _Data_Entrada As String
	Private _Data_Saida As String

End Class
End Namespace
