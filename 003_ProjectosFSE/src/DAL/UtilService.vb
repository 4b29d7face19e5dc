Imports System.Configuration
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Namespace DAL
''' <summary>
''' Helpers shared by the services and the screens: raw queries, number and month conversions,
''' table filtering and the program's folders.
''' </summary>
Public Class UtilService

    Private Shared ReadOnly CulturaPT As New CultureInfo("pt-PT")

    Private Shared ReadOnly Meses() As String = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}

#Region "Base de dados"

    ''' <summary>
    ''' Runs the query on the database of the connection string and returns its result sets. The
    ''' connection is opened through the provider that the settings give that connection string.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
        Dim factory As DbProviderFactory = DbProviderFactories.GetFactory(DaProvider(connectionString))
        Dim dataSet As New DataSet
        Using connection As DbConnection = factory.CreateConnection()
            connection.ConnectionString = connectionString
            Using command As DbCommand = connection.CreateCommand()
                command.CommandText = query
                Dim adapter As DbDataAdapter = factory.CreateDataAdapter()
                adapter.SelectCommand = command
                adapter.Fill(dataSet)
            End Using
        End Using
        Return dataSet
    End Function

    ''' <summary>
    ''' The providerName of the first connection string of the settings equal to this one, else the
    ''' SQLite stand-in of SQL Server.
    ''' </summary>
    Private Shared Function DaProvider(ByVal connectionString As String) As String
        For Each cs As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
            If cs.ConnectionString = connectionString AndAlso Not String.IsNullOrEmpty(cs.ProviderName) Then Return cs.ProviderName
        Next
        Return "SqlServer.SQLite"
    End Function

    ''' <summary>
    ''' The values as the list of an IN clause, "(1, 2, 3)". Each value is written between the
    ''' given delimiters ("'" for text). An empty list gives "(NULL)", which matches no row.
    ''' </summary>
    Public Shared Function BuildIN(ByVal valores As IEnumerable, Optional ByVal delimitador As String = "") As String
        Dim itens As New List(Of String)
        For Each valor As Object In valores
            itens.Add(delimitador & Convert.ToString(valor, CultureInfo.InvariantCulture).Replace("'", "''") & delimitador)
        Next
        If itens.Count = 0 Then Return "(NULL)"
        Return "(" & String.Join(", ", itens) & ")"
    End Function

    ''' <summary>
    ''' The rows of the table that the filter selects, in a new table with the same columns.
    ''' </summary>
    Public Shared Function SelectToDT(ByVal dt As DataTable, ByVal filtro As String) As DataTable
        Dim resultado As DataTable = dt.Clone()
        For Each row As DataRow In dt.Select(filtro)
            resultado.ImportRow(row)
        Next
        Return resultado
    End Function

    ''' <summary>
    ''' A view of the table ordered by the column, ascending or descending.
    ''' </summary>
    Public Shared Function SortDataTable(ByVal dt As DataTable, ByVal coluna As String, ByVal ascendente As Boolean) As DataView
        Dim dv As New DataView(dt)
        dv.Sort = coluna & If(ascendente, " ASC", " DESC")
        Return dv
    End Function

#End Region

#Region "Números e textos"

    ''' <summary>
    ''' The value as a Double in the program's culture; Nothing, DBNull and blank text give 0. Other
    ''' text that is no number throws.
    ''' </summary>
    Public Shared Function CDouble(ByVal valor As Object) As Double
        If valor Is Nothing OrElse IsDBNull(valor) OrElse (TypeOf valor Is String AndAlso CStr(valor).Trim() = "") Then Return 0
        Return CDbl(valor)
    End Function

    ''' <summary>
    ''' As CDouble, but text is read with a point taken as the decimal comma ("12.5" is 12,5).
    ''' </summary>
    Public Shared Function CDoublePontosParaVirgula(ByVal valor As Object) As Double
        If valor Is Nothing OrElse IsDBNull(valor) Then Return 0
        If TypeOf valor Is String Then Return Double.Parse(CStr(valor).Trim().Replace(".", ","), NumberStyles.Number, CulturaPT)
        Return CDbl(valor)
    End Function

    ''' <summary>
    ''' Rounds to two decimals, halves away from zero, as the FSE spreadsheets show the values.
    ''' </summary>
    Public Shared Function ArredondaParaExcelPOPH(ByVal valor As Double) As Double
        Return Math.Round(valor, 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' The Portuguese name of the month (1 is Janeiro).
    ''' </summary>
    Public Shared Function NomeDoMes(ByVal mes As Integer) As String
        Return Meses(mes - 1)
    End Function

    ''' <summary>
    ''' The first and the last word of a name ("Ana Maria Costa Silva" gives "Ana Silva"). A name of
    ''' one or two words is returned as it is.
    ''' </summary>
    Public Shared Function DaNomeReduzido(ByVal nome As String) As String
        If nome Is Nothing Then Return ""
        Dim partes() As String = nome.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        If partes.Length <= 2 Then Return String.Join(" ", partes)
        Return partes(0) & " " & partes(partes.Length - 1)
    End Function

    ''' <summary>
    ''' The rule of a text box that takes a positive number with up to two decimals, comma or point.
    ''' </summary>
    Public Shared Function PositiveDecimal() As Regex
        Return New Regex("^\d*([.,]\d{0,2})?$")
    End Function

#End Region

#Region "Caminhos"

    ''' <summary>
    ''' The program's folder, ending in a separator.
    ''' </summary>
    Public Shared Function GetPhysicalWebPath(ByVal controlo As Object) As String
        Dim pasta As String = AppDomain.CurrentDomain.BaseDirectory
        If Not pasta.EndsWith(Path.DirectorySeparatorChar.ToString()) Then pasta &= Path.DirectorySeparatorChar
        Return pasta
    End Function

    ''' <summary>
    ''' The path of a file in a folder of the program ("Resources\Images", "\Logo.png"), and in the
    ''' sub-folder when one is given.
    ''' </summary>
    Public Shared Function GetPhysicalPath(ByVal controlo As Object, ByVal pasta As String, ByVal ficheiro As String, ByVal subPasta As String) As String
        Dim partes As New List(Of String) From {GetPhysicalWebPath(controlo)}
        For Each parte As String In New String() {pasta, subPasta, ficheiro}
            If Not String.IsNullOrEmpty(parte) Then partes.Add(parte.Replace("\"c, Path.DirectorySeparatorChar).Replace("/"c, Path.DirectorySeparatorChar).Trim(Path.DirectorySeparatorChar))
        Next
        Return Path.Combine(partes.ToArray())
    End Function

#End Region

End Class
End Namespace
