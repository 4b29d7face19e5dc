' Stand-in for the school-management suite's membership library (MembershipRolesProfiles): opening
' the users and log databases named by a connection string, and the password hashes stored there.
Imports System.Configuration
Imports System.Data.Common
Imports System.Security.Cryptography

Namespace MembershipRolesProfiles

    Friend Module Ligacao

        ''' <summary>
        ''' A connection string as given: its provider is that of the first connection string of the
        ''' settings equal to it, else the SQLite stand-in.
        ''' </summary>
        Friend Function Abre(connectionString As String) As DbConnection
            Dim provider As String = "SqlServer.SQLite"
            For Each cs As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                If cs.ConnectionString = connectionString AndAlso Not String.IsNullOrEmpty(cs.ProviderName) Then provider = cs.ProviderName : Exit For
            Next
            Dim cn = DbProviderFactories.GetFactory(provider).CreateConnection()
            cn.ConnectionString = connectionString
            cn.Open()
            Return cn
        End Function

        ''' <summary>The connection string of a name in the settings.</summary>
        Friend Function DoNome(nome As String) As String
            Dim cs = ConfigurationManager.ConnectionStrings(nome)
            If cs Is Nothing Then Throw New ConfigurationErrorsException("A ligação " & nome & " não está definida.")
            Return cs.ConnectionString
        End Function

        ''' <summary>Values are passed as @p0, @p1, ... in the order given.</summary>
        Friend Function Comando(cn As DbConnection, tr As DbTransaction, sql As String, valores As Object()) As DbCommand
            Dim cmd = cn.CreateCommand()
            cmd.Transaction = tr
            cmd.CommandText = sql
            For i As Integer = 0 To valores.Length - 1
                Dim p = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = If(valores(i), DBNull.Value)
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        Friend Function Q(cn As DbConnection, sql As String, ParamArray valores As Object()) As DataTable
            Using cmd = Comando(cn, Nothing, sql, valores)
                Using r = cmd.ExecuteReader()
                    Dim dt As New DataTable
                    For i As Integer = 0 To r.FieldCount - 1
                        dt.Columns.Add(r.GetName(i), GetType(Object))
                    Next
                    Dim linha(r.FieldCount - 1) As Object
                    While r.Read()
                        r.GetValues(linha)
                        dt.Rows.Add(linha)
                    End While
                    Return dt
                End Using
            End Using
        End Function

        Friend Function X(cn As DbConnection, tr As DbTransaction, sql As String, ParamArray valores As Object()) As Integer
            Using cmd = Comando(cn, tr, sql, valores)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function Data(v As Object) As Date
            If v Is Nothing OrElse IsDBNull(v) Then Return Date.MinValue
            If TypeOf v Is Date Then Return CDate(v)
            Return Date.Parse(CStr(v), Globalization.CultureInfo.InvariantCulture)
        End Function

    End Module

    ''' <summary>
    ''' Password hashes as the users table keeps them: "sha1:iterations:length:salt:hash", PBKDF2
    ''' over HMAC-SHA1 with salt and hash in Base64.
    ''' </summary>
    Friend Module HashPassword

        Private Const Iteracoes As Integer = 64000
        Private Const TamanhoHash As Integer = 18
        Private Const TamanhoSal As Integer = 24

        Friend Function Cria(password As String) As String
            Dim sal(TamanhoSal - 1) As Byte
            Using rng = RandomNumberGenerator.Create()
                rng.GetBytes(sal)
            End Using
            Using kdf As New Rfc2898DeriveBytes(password, sal, Iteracoes)
                Return "sha1:" & Iteracoes & ":" & TamanhoHash & ":" & Convert.ToBase64String(sal) & ":" & Convert.ToBase64String(kdf.GetBytes(TamanhoHash))
            End Using
        End Function

        Friend Function Verifica(password As String, guardado As String) As Boolean
            If String.IsNullOrEmpty(password) OrElse String.IsNullOrEmpty(guardado) Then Return False
            Dim partes = guardado.Split(":"c)
            If partes.Length <> 5 OrElse partes(0) <> "sha1" Then Return False
            Try
                Dim sal = Convert.FromBase64String(partes(3))
                Dim esperado = Convert.FromBase64String(partes(4))
                Using kdf As New Rfc2898DeriveBytes(password, sal, Integer.Parse(partes(1)))
                    Dim obtido = kdf.GetBytes(esperado.Length)
                    Dim diferenca As Integer = 0
                    For i As Integer = 0 To esperado.Length - 1
                        diferenca = diferenca Or (CInt(obtido(i)) Xor CInt(esperado(i)))
                    Next
                    Return diferenca = 0
                End Using
            Catch ex As FormatException
                Return False
            End Try
        End Function

    End Module

End Namespace
