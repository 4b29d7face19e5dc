' Stands in for the SIGE3 canteen web service: answers GetCodeVersion, GetUtilizadorByExternalID and
' GetRefeicoes over HTTP (SOAP, BasicHttpBinding) from the canteen database (Alunos, Refeicao).
' Usage: Sige3Service.exe [address] [data folder]; the address defaults to the setting Url.
Imports System.Configuration
Imports System.Data.Common
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports InovarServices.Sige3ws36

Public Class SIGE3WebService
    Implements SIGE3WebServiceSoap

    Public Function GetCodeVersion() As String Implements SIGE3WebServiceSoap.GetCodeVersion
        ExigeToken()
        Return GetType(SIGE3WebService).Assembly.GetName().Version.ToString()
    End Function

    ''' <summary>The canteen user whose external id is the school's student id; Nothing when there is none.</summary>
    Public Function GetUtilizadorByExternalID(ByVal externalID As Integer) As WSUtilizador Implements SIGE3WebServiceSoap.GetUtilizadorByExternalID
        ExigeToken()
        Dim dt As DataTable = Consulta("SELECT UId, AlunoId, Nome FROM Alunos WHERE AlunoId = @p0", externalID)
        If dt.Rows.Count = 0 Then Return Nothing
        Return New WSUtilizador With {.ID = Convert.ToInt64(dt.Rows(0)(0)), .ExternalID = Convert.ToInt32(dt.Rows(0)(1)), .Nome = dt.Rows(0)(2).ToString()}
    End Function

    ''' <summary>The user's meals from dataInicio up to (not including) dataFim; Consumidas 1 when served.</summary>
    Public Function GetRefeicoes(ByVal idUtilizador As Long, ByVal dataInicio As DateTime, ByVal dataFim As DateTime) As WSRefeicao() Implements SIGE3WebServiceSoap.GetRefeicoes
        ExigeToken()
        Dim dt As DataTable = Consulta("SELECT Dia, Servida FROM Refeicao WHERE Uid = @p0 AND Dia >= @p1 AND Dia < @p2 ORDER BY Dia", idUtilizador, dataInicio, dataFim)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) New WSRefeicao With {
            .Data = Convert.ToDateTime(r(0)), .Consumidas = If(TypeOf r(1) Is DBNull, 0, Convert.ToInt32(r(1)))}).ToArray()
    End Function

    ''' <summary>Every request carries the "token" header the suite's SigeAutentication builds.</summary>
    Private Shared Sub ExigeToken()
        Dim props As MessageProperties = OperationContext.Current.IncomingMessageProperties
        Dim http As HttpRequestMessageProperty = Nothing
        If props.ContainsKey(HttpRequestMessageProperty.Name) Then http = CType(props(HttpRequestMessageProperty.Name), HttpRequestMessageProperty)
        If http Is Nothing OrElse String.IsNullOrEmpty(http.Headers("token")) Then
            Throw New FaultException("Pedido sem token de autenticação.")
        End If
    End Sub

    Private Shared Function Consulta(ByVal sql As String, ByVal ParamArray valores As Object()) As DataTable
        Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Sige")
        Using cn As DbConnection = DbProviderFactories.GetFactory(cs.ProviderName).CreateConnection()
            cn.ConnectionString = cs.ConnectionString
            cn.Open()
            Using cmd As DbCommand = cn.CreateCommand()
                cmd.CommandText = sql
                For i As Integer = 0 To valores.Length - 1
                    Dim p As DbParameter = cmd.CreateParameter()
                    p.ParameterName = "@p" & i
                    p.Value = valores(i)
                    cmd.Parameters.Add(p)
                Next
                Dim dt As New DataTable()
                Using rd As DbDataReader = cmd.ExecuteReader()
                    For i As Integer = 0 To rd.FieldCount - 1
                        dt.Columns.Add(rd.GetName(i), rd.GetFieldType(i))
                    Next
                    Dim linha(rd.FieldCount - 1) As Object
                    While rd.Read()
                        rd.GetValues(linha)
                        dt.Rows.Add(linha)
                    End While
                End Using
                Return dt
            End Using
        End Using
    End Function

End Class

Module Program
    Sub Main(ByVal args As String())
        Dim url As String = If(args.Length > 0, args(0), ConfigurationManager.AppSettings("Url"))
        If args.Length > 1 Then SqlServer.SqlServerFactory.DataFolder = args(1)
        Using host As New ServiceHost(GetType(SIGE3WebService), New Uri(url))
            host.AddServiceEndpoint(GetType(SIGE3WebServiceSoap), New BasicHttpBinding(), "")
            host.Open()
            Console.WriteLine("SIGE3 service at " & url & " (Enter ends it)")
            If Console.IsInputRedirected Then
                Threading.Thread.Sleep(Threading.Timeout.Infinite)
            Else
                Console.ReadLine()
            End If
        End Using
    End Sub
End Module
