' Stand-in for the school-management suite's GDPR user-interface library (RGPD_UI), on the Visual
' WebGUI stand-in: a hider that covers a panel of personal data until the user asks to see it,
' logging that access, and a viewer of the logs written.
Imports MembershipRolesProfiles
Imports MembershipRolesProfiles.RGPD
Imports MilaLia.Core.Shared
Imports WF = System.Windows.Forms

Namespace RGPD_UI

    ''' <summary>What is logged when hidden data is shown.</summary>
    Public Class LogConfig
        Public ReadOnly Property Log As RGPD_Log

        Private Sub New(log As RGPD_Log)
            Me.Log = log
        End Sub

        ''' <summary>Logs the given log, dated when the data is shown.</summary>
        Public Shared Function ComDetalhesAutomaticos(log As RGPD_Log) As LogConfig
            Return New LogConfig(log)
        End Function
    End Class

    ''' <summary>Size and place of the button that shows the data.</summary>
    Public Class ButtonConfig
        Public Property Largura As Integer
        Public Property Altura As Integer
        Public Property MargemDireita As Integer
        Public Property MargemTopo As Integer

        ''' <summary>A large button at the right, x from the right edge and y from the top.</summary>
        Public Shared Function LargeRightAligned(Optional x As Integer = 10, Optional y As Integer = 10) As ButtonConfig
            Return New ButtonConfig With {.Largura = 200, .Altura = 36, .MargemDireita = x, .MargemTopo = y}
        End Function
    End Class

    ''' <summary>
    ''' Covers the contents of a panel with a notice and a button. The button shows them again and,
    ''' when asked to, writes the access to the GDPR log of the connection string given.
    ''' </summary>
    Public Class ControlsHidder
        Implements IDisposable

        Private ReadOnly _connectionString As String
        Private _painel As WF.Control
        Private _capa As Gizmox.WebGUI.Forms.Panel
        Private _escondidos As New List(Of WF.Control)
        Private _registar As Boolean
        Private _log As LogConfig

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        ''' <param name="mustLog">Whether showing the data is logged.</param>
        ''' <param name="altura">Height of the notice over the panel.</param>
        Public Sub HideContent(mustLog As Boolean, panel As Gizmox.WebGUI.Forms.Control, form As Gizmox.WebGUI.Forms.Control, altura As Integer, logConfig As LogConfig, buttonConfig As ButtonConfig)
            Reset()
            _painel = CType(panel, WF.Control)
            _registar = mustLog
            _log = logConfig
            For Each c As WF.Control In _painel.Controls
                If Visivel(c) Then _escondidos.Add(c)
            Next
            _escondidos.ForEach(Sub(c) c.Visible = False)

            Dim cfg = If(buttonConfig, ButtonConfig.LargeRightAligned())
            _capa = New Gizmox.WebGUI.Forms.Panel With {.Dock = WF.DockStyle.Top, .Width = _painel.Width, .Height = Math.Max(Math.Min(altura, _painel.Height), cfg.Altura + cfg.MargemTopo)}
            Dim aviso As New Gizmox.WebGUI.Forms.Label With {.Text = "Dados pessoais protegidos (RGPD). O acesso a estes dados fica registado.", .AutoSize = False,
                                                             .Location = New Point(10, cfg.MargemTopo), .Size = New Size(Math.Max(_capa.Width - cfg.Largura - cfg.MargemDireita - 20, 100), cfg.Altura),
                                                             .Anchor = WF.AnchorStyles.Left Or WF.AnchorStyles.Top Or WF.AnchorStyles.Right}
            Dim botao As New Gizmox.WebGUI.Forms.Button With {.Text = "Mostrar dados pessoais", .Name = "btRGPDMostrar", .Size = New Size(cfg.Largura, cfg.Altura),
                                                              .Location = New Point(_capa.Width - cfg.Largura - cfg.MargemDireita, cfg.MargemTopo),
                                                              .Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Right}
            AddHandler botao.Click, AddressOf Mostrar
            _capa.Controls.Add(aviso)
            _capa.Controls.Add(botao)
            _painel.Controls.Add(_capa)
            _capa.BringToFront()
        End Sub

        ''' <summary>The control's own Visible setting, also before its window is shown (Visible then reads False).</summary>
        Private Shared Function Visivel(c As WF.Control) As Boolean
            Dim proprio = GetType(WF.Control).GetField("is_visible", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Return If(proprio Is Nothing, c.Visible, CBool(proprio.GetValue(c)))
        End Function

        Private Sub Mostrar(sender As Object, e As EventArgs)
            Dim registar = _registar
            Dim log = _log
            Reset()
            If registar AndAlso log IsNot Nothing AndAlso log.Log IsNot Nothing Then
                log.Log.Data = Now
                Call New RGPD_Logger(_connectionString).SaveLog(log.Log)
            End If
        End Sub

        ''' <summary>Shows again what is hidden, without logging.</summary>
        Public Sub Reset()
            If _capa IsNot Nothing Then
                _painel.Controls.Remove(_capa)
                _capa.Dispose()
                _capa = Nothing
            End If
            _escondidos.ForEach(Sub(c) c.Visible = True)
            _escondidos.Clear()
            _log = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _capa IsNot Nothing Then
                _painel.Controls.Remove(_capa)
                _capa.Dispose()
                _capa = Nothing
            End If
            _escondidos.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' Lists the GDPR logs of the databases the program logs to, newest first, filtered by a text
    ''' found in the operator, the view or a data subject's name or NIF.
    ''' </summary>
    Public Class LogsMainViewer
        Inherits Gizmox.WebGUI.Forms.UserControl

        Private ReadOnly txtPesquisa As New Gizmox.WebGUI.Forms.TextBox With {.Location = New Point(10, 10), .Width = 300, .Name = "txtPesquisa"}
        Private WithEvents btPesquisar As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(320, 8), .Size = New Size(100, 26), .Text = "Pesquisar", .Name = "btPesquisar"}
        Private ReadOnly dgLogs As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(10, 45), .Name = "dgLogs", .ReadOnly = True, .AllowUserToAddRows = False,
                                                                           .Anchor = WF.AnchorStyles.Top Or WF.AnchorStyles.Left Or WF.AnchorStyles.Right Or WF.AnchorStyles.Bottom}

        Public Sub New()
            dgLogs.Size = New Size(Width - 20, Math.Max(Height - 55, 50))
            Controls.Add(txtPesquisa)
            Controls.Add(btPesquisar)
            Controls.Add(dgLogs)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            dgLogs.Size = New Size(Width - 20, Math.Max(Height - 55, 50))
            Pesquisa()
        End Sub

        Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
            Pesquisa()
        End Sub

        ''' <summary>The distinct databases the settings name for the program's GDPR logs.</summary>
        Private Shared Function BasesDeDados() As List(Of String)
            Dim l As New List(Of String)
            For Each bd In {BdItem.SisConRGPD, BdItem.ProfissionalApl, BdItem.Contabilidade, BdItem.Gescola, BdItem.NonNumericNGest}
                Dim cs = MilaLia.Core.SQL.GetConnectionString(bd)
                If Not l.Contains(cs) Then l.Add(cs)
            Next
            Return l
        End Function

        Private Sub Pesquisa()
            Dim texto = txtPesquisa.Text.Trim
            Dim dt As New DataTable
            For Each col In {"Data", "Utilizador", "Aplicação", "Vista", "Titulares", "Campos", "IP"}
                dt.Columns.Add(col, If(col = "Data", GetType(Date), GetType(String)))
            Next
            For Each cs In BasesDeDados()
                Using cn = Abre(cs)
                    X(cn, Nothing, RGPD_Logger.Tabelas)
                    Dim linhas = Q(cn, "SELECT l.Data, COALESCE(l.Operador_Nome, '') || ' (' || COALESCE(l.Operador_Login, '') || ')' AS Utilizador, l.Aplicacao, l.Vista, " &
                                       "(SELECT group_concat(t.Nome, ', ') FROM RGPD_LogTitular t WHERE t.FK_RGPDLog = l.PK_RGPDLog) AS Titulares, l.Campos, l.IP FROM RGPD_Log l " &
                                       "WHERE @p0 = '' OR l.Operador_Nome LIKE @p1 OR l.Operador_Login LIKE @p1 OR l.Vista LIKE @p1 " &
                                       "OR EXISTS (SELECT 1 FROM RGPD_LogTitular t WHERE t.FK_RGPDLog = l.PK_RGPDLog AND (t.Nome LIKE @p1 OR t.NIF LIKE @p1))",
                                   texto, "%" & texto & "%")
                    For Each r As DataRow In linhas.Rows
                        dt.Rows.Add(Data(r(0)), r(1), r(2), r(3), r(4), r(5), r(6))
                    Next
                End Using
            Next
            dt.DefaultView.Sort = "Data DESC"
            dgLogs.DataSource = dt.DefaultView
        End Sub

    End Class

End Namespace
