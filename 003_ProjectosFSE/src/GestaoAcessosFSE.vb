Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core
Imports InovarDal
Imports InovarDal.DALIMAGENS
Imports SubSonic
Imports ProjectosFSE.DAL
Imports ProjectosFSE.DALDTOs
''' <summary>
''' Access rows live in the ControloAcessosFSE table, while names and logins come from a separate
''' users database.
''' </summary>
Public Class GestaoAcessosFSE


    ''' <summary>
    ''' Devolve uma lista de utilizadores (Lista de Key Pairs em que Key= PK_Utilizador e valor= Login do utilizador) que já usaram o programa  
    ''' </summary>
    ''' <param name="cnnStrUtilizadores">Connection String para a base de dados de utilizadores</param>
    Public Function DaListaUtilizadoresUsaramPrograma(ByVal cnnStrUtilizadores As String) As Dictionary(Of Integer, String)

        Dim ListaUsaramPrograma As New Dictionary(Of Integer, String)

        ' Distinct user ids across every access row ever recorded.
        Dim Ids = DB.Select(ControloAcessosFSE.Columns.Fk_Utilizador). _
                  From(ControloAcessosFSE.Schema). _
                  ExecuteDataSet.Tables(0).Distinct(ControloAcessosFSE.Columns.Fk_Utilizador)

        Dim DtUtilizadores = SQL.Q(cnnStrUtilizadores, "SELECT  PK_Utilizador,Login   FROM Utilizador Where  PK_Utilizador IN " & UtilService.BuildIN(Ids, ""))
        Dim nomesUtilizadores = SQL.Q(cnnStrUtilizadores, " select FK_Utilizador , Nome from NomesUtilizadores where FK_Utilizador in " & UtilService.BuildIN(Ids, ""))

        ' Names are stored first, so a login fills in only users that have no name. For example, a
        ' user with both keeps the name.
        For Each nomesRow As DataRow In nomesUtilizadores.Rows
            ' A row with a missing FK_Utilizador lands under key 0.
            ListaUsaramPrograma(nomesRow.Try("FK_Utilizador", 0)) = nomesRow.Try("Nome", "")
        Next

        For Each rowUtilizador As DataRow In DtUtilizadores.Rows
            If Not ListaUsaramPrograma.ContainsKey(rowUtilizador("PK_Utilizador")) Then
                ListaUsaramPrograma.Add(rowUtilizador("PK_Utilizador"), rowUtilizador("Login"))
            End If
        Next

        Return ListaUsaramPrograma

    End Function

    ''' <summary>
    ''' Devolve uma lista com todos os registos de acessos realizados por um utilizador.
    ''' Os acessos são apresentados da opção mais recente para a menos recente.
    ''' </summary>
    ''' <param name="IDUtilizador">ID do utilizador</param>
    ''' <param name="cnnStrUtilizadores">Connection String para a base de dados de utilizadores</param>
    Public Function DaListaAcessosUtilizador(ByVal IDUtilizador As Integer, ByVal cnnStrUtilizadores As String) As List(Of ProjectosFSE.DALDTOs.DTOControloAcesso)

        Dim ListaAcessos As New List(Of ProjectosFSE.DALDTOs.DTOControloAcesso)


        ' Newest entry first.
        Dim dataset = DB.Select().From(ControloAcessosFSE.Schema).
                        Where(ControloAcessosFSE.Columns.Fk_Utilizador).IsEqualTo(IDUtilizador).
                        OrderDesc(ControloAcessosFSE.Columns.DataEntrada).
                        ExecuteDataSet

        Dim loginUtilizador As String = ""

        ' Looked up once, since every row belongs to the same user. The name is preferred, with
        ' the login as fallback.
        Dim dtLoginUtilizador = SQL.Q(cnnStrUtilizadores, " select Nome from NomesUtilizadores where FK_Utilizador = " & IDUtilizador)
        If dtLoginUtilizador.Rows.Count > 0 Then

            Dim nome = dtLoginUtilizador.FirstCell("")
            loginUtilizador = nome

        Else

            Dim dtLogin = SQL.Q(cnnStrUtilizadores, "SELECT Login FROM Utilizador Where PK_Utilizador = " & IDUtilizador)
            If dtLogin.Rows.Count > 0 Then
                loginUtilizador = dtLogin.FirstCell("")
            End If

        End If


        For Each linha As DataRow In dataset.Tables(0).Rows

            Dim tipoUtilizador As String = ""
            Dim enderecoIP As String = ""
            ' Missing dates show as "--", and present ones are converted to text.
            Dim dataEntrada As String = "--"
            Dim dataSaida As String = "--"

            If linha("DataEntrada") IsNot DBNull.Value Then
                dataEntrada = linha("DataEntrada")
            End If
            If linha("DataSaida") IsNot DBNull.Value Then
                dataSaida = linha("DataSaida")
            End If
            If linha("TipoUtilizador") IsNot DBNull.Value Then
                tipoUtilizador = linha("TipoUtilizador")
            End If
            If linha("EnderecoIP") IsNot DBNull.Value Then
                enderecoIP = linha("EnderecoIP")
            End If

            ListaAcessos.Add(New DTOControloAcesso(linha(ControloAcessosFSE.Columns.Pk_ControloAcessosFSE), IDUtilizador, tipoUtilizador, loginUtilizador, enderecoIP, dataEntrada, dataSaida))

        Next

        Return ListaAcessos

    End Function

    ''' <summary>
    ''' Shared, unlike the other members. It needs at least two rows, because the current visit is
    ''' already recorded.
    ''' </summary>
    Public Shared Function DaUltimoAcesso(ByVal IDUtilizador As Integer) As String

        Dim ListaAcessos As New List(Of DTOControloAcesso)

        Dim dataset = DB.Select().From(ControloAcessosFSE.Schema).
                        Where(ControloAcessosFSE.Columns.Fk_Utilizador).IsEqualTo(IDUtilizador).
                        OrderAsc(ControloAcessosFSE.Columns.DataEntrada).
                        ExecuteDataSet

        'como o primeiro acesso já foi logado
        If dataset.Tables(0).Rows.Count < 2 Then
            Return ""
        End If

        ' Rows are ordered by entry date, so this takes the second-to-last row, the previous
        ' access. With 5 rows it reads index 3.
        Dim ultimoAcesso = dataset.Tables(0).Rows(dataset.Tables(0).Rows.Count - 2)

        ' Formatted as day-month-year with a 24-hour clock.
        Return $"Último acesso: {ultimoAcesso.Try(Of DateTime)(ControloAcessosFSE.Columns.DataEntrada).ToString("dd-MM-yyyy HH:mm")}"

    End Function

    ''' <summary>
    ''' Devolve uma lista com todos os registos de acessos realizados numa determinada data.
    ''' Os acessos são apresentados da opção mais recente para a menos recente.
    ''' </summary>
    ''' <param name="data">Data que se pretende consultar os registos de acessos</param>
    ''' <param name="cnnStrUtilizadores">Connection String para a base de dados de utilizadores</param>
    Public Function DaListaAcessosUtilizador(ByVal data As Date, ByVal cnnStrUtilizadores As String) As List(Of ProjectosFSE.DALDTOs.DTOControloAcesso)

        Dim ListaAcessos As New List(Of ProjectosFSE.DALDTOs.DTOControloAcesso)

        ' Matches rows whose entry or exit falls on that calendar day, ignoring the time. A visit
        ' crossing midnight appears on both days. Newest entry first.
        Dim query As String = DB.Select().From(ControloAcessosFSE.Schema).BuildSqlStatement() & " WHERE (DAY(" & ControloAcessosFSE.Columns.DataEntrada & ") = " & data.Day & " AND MONTH(" & ControloAcessosFSE.Columns.DataEntrada & ") = " & data.Month & " AND YEAR(" & ControloAcessosFSE.Columns.DataEntrada & ") = " & data.Year & ")" & " OR " & "(DAY(" & ControloAcessosFSE.Columns.DataSaida & ") = " & data.Day & " AND MONTH(" & ControloAcessosFSE.Columns.DataSaida & ") = " & data.Month & " AND YEAR(" & ControloAcessosFSE.Columns.DataSaida & ") = " & data.Year & ")" & " ORDER BY " & ControloAcessosFSE.Columns.DataEntrada & " DESC"
        ' Runs on the SubSonicProviderImagens connection, which must hold the ControloAcessosFSE
        ' table.
        Dim dt As DataTable = SQL.Q(DataService.GetInstance("SubSonicProviderImagens").DefaultConnectionString, query)

        Dim ids = dt.Distinct(ControloAcessosFSE.Columns.Fk_Utilizador)

        Dim DtUtilizadores = SQL.Q(cnnStrUtilizadores, "SELECT  PK_Utilizador,Login   FROM Utilizador Where  PK_Utilizador IN " & UtilService.BuildIN(ids, ""))
        Dim nomesUtilizadores = SQL.Q(cnnStrUtilizadores, " select FK_Utilizador , Nome from NomesUtilizadores where FK_Utilizador in " & UtilService.BuildIN(ids, ""))

        For Each linha As DataRow In dt.Rows

            Dim idUtilizador = linha.Try(ControloAcessosFSE.Columns.Fk_Utilizador, 0)

            Dim loginUtilizador As String = ""

            ' Same rule as the per-user list: the name first, then the login.
            Dim rows = nomesUtilizadores.Select("FK_Utilizador = " & idUtilizador)

            If rows.Length > 0 Then
                Dim first = rows.First
                loginUtilizador = first.Try("Nome")
            Else

                Dim dr = DtUtilizadores.Select("PK_Utilizador = " & idUtilizador)
                If dr.Length > 0 Then
                    Dim f = dr.First
                    loginUtilizador = f.Try("Login")
                End If

            End If


            ' Here missing values become "" rather than "--".
            ListaAcessos.Add(New ProjectosFSE.DALDTOs.DTOControloAcesso(linha(ControloAcessosFSE.Columns.Pk_ControloAcessosFSE), idUtilizador, linha.Try(Of String)(ControloAcessosFSE.Columns.TipoUtilizador, ""), loginUtilizador, linha.Try(Of String)(ControloAcessosFSE.Columns.EnderecoIP, ""), linha.Try(Of String)(ControloAcessosFSE.Columns.DataEntrada, ""), linha.Try(Of String)(ControloAcessosFSE.Columns.DataSaida, "")))


        Next

        Return ListaAcessos

    End Function

    ''' <summary>
    ''' Cria um registo de entrada no sistema e devolve o id do controlo de acessos
    ''' </summary>
    ''' <param name="IDUtilizador">ID do utilizador</param>
    ''' <param name="TipoUtilizador">Tipo de utilizador (Aluno, professor,etc..)</param>
    ''' <param name="EnderecoIP"> Endereço IP do utilizador</param>
    ''' <returns> Devolve o Id do controlo aceso</returns>
    Public Function GravaRegistoEntradaUtilizador(ByVal IDUtilizador As Integer, ByVal TipoUtilizador As String, ByVal EnderecoIP As String) As Integer

        ' The key is read back after Save, which assigns it.
        Dim registoControloAcesso = New ControloAcessosFSE(0)

        registoControloAcesso.Fk_Utilizador = IDUtilizador
        registoControloAcesso.TipoUtilizador = TipoUtilizador
        registoControloAcesso.EnderecoIP = EnderecoIP
        ' Entry and exit both use local server time.
        registoControloAcesso.DataEntrada = Now
        registoControloAcesso.Save()

        Return registoControloAcesso.Pk_ControloAcessosFSE

    End Function

    ''' <summary>
    ''' Grava a data de saida no controlo de acesso do utilizador
    ''' </summary>
    ''' <param name="IDControloAcesso">ID do controlo de acessos</param>
    Public Sub GravaRegistoSaidaUtilizador(ByVal IDControloAcesso As Integer)

        ' Each call overwrites the exit time of that record.
        Dim controloAcesso = New ControloAcessosFSE(IDControloAcesso)

        controloAcesso.DataSaida = Date.Now()
        controloAcesso.Save()

    End Sub


End Class
