' Stand-in for the school-management suite's GDPR (RGPD) logging (MembershipRolesProfiles.RGPD):
' who saw or changed whose personal data, from where, in which view. A log goes to the tables
' RGPD_Log and RGPD_LogTitular of the database its connection string names; they are made there
' when missing, since every database of the suite holds them.
Imports System.Data.Common

Namespace MembershipRolesProfiles.RGPD

    ''' <summary>A person in a log: the operator or a data subject.</summary>
    Public Class RGPD_LOG_Entidade

        Public Enum RGPD_Tipo
            Academia = 10
        End Enum

        Public Property Nome As String = ""
        Public Property NIF As String = ""
        Public Property Cargo As String = ""
        Public Property Email As String = ""
        Public Property Telefone As String = ""
        Public Property NumDocIdentificacao As String = ""
        Public Property IdEntidade As Integer
        Public Property Login As String = ""
        Public Property NumIdentificacao As String = ""
        Public Property Tipo As RGPD_Tipo = RGPD_Tipo.Academia

        Public Sub New(Nome As String)
            Me.Nome = Nome
        End Sub

        Public Sub New(Nome As String, NIF As String, Cargo As String, Email As String, Telefone As String, NumDocIdentificacao As String, Tipo As RGPD_Tipo, Login As String)
            Me.New(Nome, NIF, Cargo, Email, Telefone, NumDocIdentificacao, 0, Login, "", Tipo)
        End Sub

        Public Sub New(Nome As String, NIF As String, Cargo As String, Email As String, Telefone As String, NumDocIdentificacao As String, IdEntidade As Integer, Login As String, NumIdentificacao As String, Tipo As RGPD_Tipo)
            Me.Nome = Nome
            Me.NIF = NIF
            Me.Cargo = Cargo
            Me.Email = Email
            Me.Telefone = Telefone
            Me.NumDocIdentificacao = NumDocIdentificacao
            Me.IdEntidade = IdEntidade
            Me.Login = Login
            Me.NumIdentificacao = NumIdentificacao
            Me.Tipo = Tipo
        End Sub

    End Class

    Public Class RGPD_Log

        Public Property IP As String
        Public Property Data As Date
        Public Property Aplicacao As String
        Public Property Vista As String
        Public Property Titulares As List(Of RGPD_LOG_Entidade)
        Public Property Operador As RGPD_LOG_Entidade
        Public Property Campos As List(Of String)

        Public Sub New(IP As String, Data As Date, Aplicacao As String, Vista As String, Titulares As List(Of RGPD_LOG_Entidade), Operador As RGPD_LOG_Entidade, Campos As List(Of String))
            Me.IP = IP
            Me.Data = Data
            Me.Aplicacao = Aplicacao
            Me.Vista = Vista
            Me.Titulares = If(Titulares, New List(Of RGPD_LOG_Entidade))
            Me.Operador = Operador
            Me.Campos = If(Campos, New List(Of String))
        End Sub

    End Class

    Public Class RGPD_Logger

        Friend Const Tabelas As String =
            "CREATE TABLE IF NOT EXISTS RGPD_Log (PK_RGPDLog INTEGER PRIMARY KEY AUTOINCREMENT, Data DATETIME NOT NULL, IP TEXT, Aplicacao TEXT, Vista TEXT, " &
            "Operador_Nome TEXT, Operador_Login TEXT, Operador_Id INTEGER, Campos TEXT); " &
            "CREATE TABLE IF NOT EXISTS RGPD_LogTitular (PK_RGPDLogTitular INTEGER PRIMARY KEY AUTOINCREMENT, FK_RGPDLog INTEGER NOT NULL, Nome TEXT, NIF TEXT, " &
            "NumDocIdentificacao TEXT, Processo TEXT, Tipo INTEGER)"

        Private ReadOnly _connectionString As String

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Sub SaveLog(log As RGPD_Log)
            Using cn = Abre(_connectionString)
                X(cn, Nothing, Tabelas)
                Dim operador = If(log.Operador, New RGPD_LOG_Entidade(""))
                Using tr = cn.BeginTransaction()
                    X(cn, tr, "INSERT INTO RGPD_Log (Data, IP, Aplicacao, Vista, Operador_Nome, Operador_Login, Operador_Id, Campos) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                      log.Data, log.IP, log.Aplicacao, log.Vista, operador.Nome, operador.Login, operador.IdEntidade, String.Join(", ", log.Campos))
                    For Each t In log.Titulares.Where(Function(x) x IsNot Nothing)
                        X(cn, tr, "INSERT INTO RGPD_LogTitular (FK_RGPDLog, Nome, NIF, NumDocIdentificacao, Processo, Tipo) SELECT MAX(PK_RGPDLog), @p0, @p1, @p2, @p3, @p4 FROM RGPD_Log",
                          t.Nome, t.NIF, t.NumDocIdentificacao, t.Login, CInt(t.Tipo))
                    Next
                    tr.Commit()
                End Using
            End Using
        End Sub

    End Class

End Namespace
