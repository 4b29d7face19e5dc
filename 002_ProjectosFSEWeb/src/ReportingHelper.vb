' Keeps per-user reporting state in the ASP.NET session, with one typed shared property per value.
' Every property reads and writes a single fixed session key through SessionGet. A key that is
' missing returns a default: 0, 0.0, False, a new empty list or DataTable, or Nothing. Values stay
' across requests and pages of the same session until they are overwritten or the session ends.
' Every access goes through HttpContext.Current.Session, so it only works during a request that
' has session state enabled.
Imports System.Web

Public Class ReportingHelper
	''' <summary>
	''' Central accessor for every session key in this class. The getter returns Nothing for a key
	''' that was never set, and each public property relies on that to pick its default.
	''' </summary>
	Private Shared Property SessionGet(ByVal key As String) As Object
		Get
			Return HttpContext.Current.Session(key)
		End Get
		Set(value As Object)
			HttpContext.Current.Session(key) = value
		End Set
	End Property

	''' <summary>
	''' When the key is unset, the getter returns a fresh list that is not stored in the session.
	''' Items added to it are therefore lost unless the list is assigned back through the setter.
	''' </summary>
	Public Shared Property Reporting_ListaDocumentos_Para_Imprimir As List(Of ProjectosFSE.DAL.Documento)
		Get
			If SessionGet("current_Session_Reporting_ListaDocumentos_Para_Imprimir") Is Nothing Then
				Return New List(Of ProjectosFSE.DAL.Documento)()
			End If
			' DirectCast throws InvalidCastException if something else stored an object of another
			' type under this key.
			Return DirectCast(SessionGet("current_Session_Reporting_ListaDocumentos_Para_Imprimir"), List(Of ProjectosFSE.DAL.Documento))
		End Get
		Set(value As List(Of ProjectosFSE.DAL.Documento))
			SessionGet("current_Session_Reporting_ListaDocumentos_Para_Imprimir") = value
		End Set
	End Property

	''' <summary>
	''' An unset key reads as 0, so a stored 0 and "never set" cannot be told apart. The same holds
	''' for every Integer property below.
	''' </summary>
	Public Shared Property Reporting_Ano_Execucao_1 As Integer
		Get
			If SessionGet("current_Session_Reporting_Ano_Execucao_1") Is Nothing Then
				Return 0
			End If
			' CInt converts the boxed session value. A stored value that is not numeric would
			' throw here.
			Return CInt(SessionGet("current_Session_Reporting_Ano_Execucao_1"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Ano_Execucao_1") = value
		End Set
	End Property

	Public Shared Property Reporting_Ano_Execucao_2 As Integer
		Get
			If SessionGet("current_Session_Reporting_Ano_Execucao_2") Is Nothing Then
				Return 0
			End If
			Return CInt(SessionGet("current_Session_Reporting_Ano_Execucao_2"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Ano_Execucao_2") = value
		End Set
	End Property

	''' <summary>
	''' The three totals follow the same pattern with Double. An unset key reads as 0.0, and CDbl
	''' converts the stored object.
	''' </summary>
	Public Shared Property Reporting_Total_Aprovado As Double
		Get
			If SessionGet("current_Session_Reporting_Total_Aprovado") Is Nothing Then
				Return 0.0
			End If
			Return CDbl(SessionGet("current_Session_Reporting_Total_Aprovado"))
		End Get
		Set(value As Double)
			SessionGet("current_Session_Reporting_Total_Aprovado") = value
		End Set
	End Property

	Public Shared Property Reporting_Total_Total As Double
		Get
			If SessionGet("current_Session_Reporting_Total_Total") Is Nothing Then
				Return 0.0
			End If
			Return CDbl(SessionGet("current_Session_Reporting_Total_Total"))
		End Get
		Set(value As Double)
			SessionGet("current_Session_Reporting_Total_Total") = value
		End Set
	End Property

	Public Shared Property Reporting_Total_Recebido As Double
		Get
			If SessionGet("current_Session_Reporting_Total_Recebido") Is Nothing Then
				Return 0.0
			End If
			Return CDbl(SessionGet("current_Session_Reporting_Total_Recebido"))
		End Get
		Set(value As Double)
			SessionGet("current_Session_Reporting_Total_Recebido") = value
		End Set
	End Property

	''' <summary>
	''' The session key here lacks the "Reporting_" part that most other keys carry. Search for it
	''' by its literal text rather than by the property name.
	''' </summary>
	Public Shared Property Reporting_DT_Execucao_Financeira As DataTable
		Get
			If SessionGet("current_Session_DT_Execucao_Financeira") Is Nothing Then
				Return New DataTable()
			End If
			Return DirectCast(SessionGet("current_Session_DT_Execucao_Financeira"), DataTable)
		End Get
		Set(value As DataTable)
			SessionGet("current_Session_DT_Execucao_Financeira") = value
		End Set
	End Property

	''' <summary>
	''' Same keying pattern as the table above: an unset key yields a new empty DataTable that is
	''' not saved.
	''' </summary>
	Public Shared Property Reporting_DT_MEFF As DataTable
		Get
			If SessionGet("current_Session_DT_MEFF") Is Nothing Then
				Return New DataTable()
			End If
			Return DirectCast(SessionGet("current_Session_DT_MEFF"), DataTable)
		End Get
		Set(value As DataTable)
			SessionGet("current_Session_DT_MEFF") = value
		End Set
	End Property

	''' <summary>
	''' An unset key reads as False, so this flag stays off until a caller explicitly stores True.
	''' </summary>
	Public Shared Property Reporting_Ja_Preencheu_Imputacoes As Boolean
		Get
			If SessionGet("current_Session_Reporting_Ja_Preencheu_Imputacoes") Is Nothing Then
				Return False
			End If
			Return CBool(SessionGet("current_Session_Reporting_Ja_Preencheu_Imputacoes"))
		End Get
		Set(value As Boolean)
			SessionGet("current_Session_Reporting_Ja_Preencheu_Imputacoes") = value
		End Set
	End Property

	''' <summary>
	''' Year and month of the imputation filter are kept in separate keys, and each falls back to 0
	''' on its own.
	''' </summary>
	Public Shared Property Reporting_Ano_Imputacao As Integer
		Get
			If SessionGet("current_Session_Reporting_Ano_Imputacao") Is Nothing Then
				Return 0
			End If
			Return CInt(SessionGet("current_Session_Reporting_Ano_Imputacao"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Ano_Imputacao") = value
		End Set
	End Property

	Public Shared Property Reporting_Fk_Mes_Imputacao As Integer
		Get
			If SessionGet("current_Session_Reporting_Fk_Mes_Imputacao") Is Nothing Then
				Return 0
			End If
			Return CInt(SessionGet("current_Session_Reporting_Fk_Mes_Imputacao"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Fk_Mes_Imputacao") = value
		End Set
	End Property

	''' <summary>
	''' Same pairing of year and month, held independently for the FormadoresEventuais selection.
	''' </summary>
	Public Shared Property Reporting_Ano_FormadoresEventuais As Integer
		Get
			If SessionGet("current_Session_Reporting_Ano_FormadoresEventuais") Is Nothing Then
				Return 0
			End If
			Return CInt(SessionGet("current_Session_Reporting_Ano_FormadoresEventuais"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Ano_FormadoresEventuais") = value
		End Set
	End Property

	Public Shared Property Reporting_Fk_Mes_FormadoresEventuais As Integer
		Get
			If SessionGet("current_Session_Reporting_Fk_Mes_FormadoresEventuais") Is Nothing Then
				Return 0
			End If
			Return CInt(SessionGet("current_Session_Reporting_Fk_Mes_FormadoresEventuais"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Fk_Mes_FormadoresEventuais") = value
		End Set
	End Property

	''' <summary>
	''' Stored as a plain Integer, with 0 returned when the key has not been set.
	''' </summary>
	Public Shared Property Reporting_Numeracao_do_Mes As Integer
		Get
			If SessionGet("current_Session_Reporting_Numeracao_do_Mes") Is Nothing Then
				Return 0
			End If
			Return CInt(SessionGet("current_Session_Reporting_Numeracao_do_Mes"))
		End Get
		Set(value As Integer)
			SessionGet("current_Session_Reporting_Numeracao_do_Mes") = value
		End Set
	End Property

	''' <summary>
	''' Unlike the list and table properties, this returns Nothing when unset, so callers must check
	''' for Nothing before using the result.
	''' </summary>
	Public Shared Property Reporting_Documento_Geral() As ProjectosFSE.DAL.Documento
		Get
			If SessionGet("current_Session_Reporting_Documento_Geral") Is Nothing Then
				Return Nothing
			End If
			Return DirectCast(SessionGet("current_Session_Reporting_Documento_Geral"), ProjectosFSE.DAL.Documento)
		End Get
		Set(value As ProjectosFSE.DAL.Documento)
			SessionGet("current_Session_Reporting_Documento_Geral") = value
		End Set
	End Property

	''' <summary>
	''' Also returns Nothing when no class has been stored, and the DirectCast throws if the key
	''' holds another type.
	''' </summary>
	Public Shared Property Reporting_Turma_Selecionada_Para_Excel() As ProjectosFSE.DAL.Accao
		Get
			If SessionGet("current_Session_Reporting_Turma_Selecionada_Para_Excel") Is Nothing Then
				Return Nothing
			End If
			Return DirectCast(SessionGet("current_Session_Reporting_Turma_Selecionada_Para_Excel"), ProjectosFSE.DAL.Accao)
		End Get
		Set(value As ProjectosFSE.DAL.Accao)
			SessionGet("current_Session_Reporting_Turma_Selecionada_Para_Excel") = value
		End Set
	End Property


End Class
