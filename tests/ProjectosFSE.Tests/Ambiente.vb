Imports System.IO
Imports Gizmox.WebGUI.Forms

''' <summary>
''' What the program's start gives each test: its databases created afresh from the schema files,
''' in a folder of their own, and a new session of the host in the settings' culture.
''' </summary>
Public Module Ambiente

    ''' <summary>
    ''' Points the databases at a new empty folder and starts a new session.
    ''' </summary>
    Public Sub NovoArranque()
        SqlServer.SqlServerFactory.DataFolder = Path.Combine(Path.GetTempPath(), "ProjectosFSE.Tests", Guid.NewGuid().ToString("N"))
        Host.CreateContext(Nothing)
    End Sub

    ''' <summary>
    ''' Logs the user in through the login window, as the program's start shows it; once the session
    ''' is logged on, the main window takes its place when the program is next idle.
    ''' </summary>
    Public Function Entra(login As String, senha As String) As ProjectosFSE.Web.NewLogin
        FechaJanelas()
        SqlServer.SqlServerFactory.DataFolder = Path.Combine(Path.GetTempPath(), "ProjectosFSE.Tests", Guid.NewGuid().ToString("N"))
        Dim janela = DirectCast(Host.Start(Nothing), ProjectosFSE.Web.NewLogin)
        ' The earlier tests' screens answer to the session current when a message goes out: they
        ' leave the bus, as at "Sair".
        MilaLia.Core.Bus.WeakReferenceBus.Instance().ClearFor(System.Web.HttpContext.Current.Session.SessionID)
        ' The school's settings and modules are kept for the whole program: they are read again from
        ' this test's databases.
        ProjectosFSE.Web.ApplicationHelper.Refresh()
        janela.Show()
        janela.txtLogin.Text = login
        janela.txtSenha.Text = senha
        DirectCast(DirectCast(janela, System.Windows.Forms.Form).Controls.Find("cmdOK", True).Single(), System.Windows.Forms.Button).PerformClick()
        Return janela
    End Function

    ''' <summary>
    ''' The open windows of a type (dialogs open without blocking, as in the web host).
    ''' </summary>
    Public Function Janelas(Of T As System.Windows.Forms.Form)() As List(Of T)
        Return System.Windows.Forms.Application.OpenForms.OfType(Of T)().ToList()
    End Function

    ''' <summary>
    ''' Closes every open window, so the next test starts with none: the newest first, as an open
    ''' dialog keeps the windows under it from closing.
    ''' </summary>
    Public Sub FechaJanelas()
        For Each janela In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Reverse().ToList()
            janela.Close()
        Next
    End Sub

    ''' <summary>
    ''' The first control of a type, and of a name if one is given, among a control's children, at any depth.
    ''' </summary>
    Public Function Acha(Of T As System.Windows.Forms.Control)(raiz As System.Windows.Forms.Control, Optional nome As String = Nothing) As T
        For Each c As System.Windows.Forms.Control In raiz.Controls
            If TypeOf c Is T AndAlso (nome Is Nothing OrElse c.Name = nome) Then Return DirectCast(c, T)
            Dim r = Acha(Of T)(c, nome)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clicks a control as the user does, labels used as buttons included.
    ''' </summary>
    Public Sub Clica(c As System.Windows.Forms.Control)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Clicks a point of a control with the mouse's left button, as the window system tells it.
    ''' </summary>
    Public Sub ClicaEm(c As System.Windows.Forms.Control, x As Integer, y As Integer)
        For Each mensagem In {&H201, &H202}
            Dim m = System.Windows.Forms.Message.Create(c.Handle, mensagem, New IntPtr(If(mensagem = &H201, 1, 0)), New IntPtr(y << 16 Or x))
            GetType(System.Windows.Forms.Control).GetMethod("WndProc", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(c, {m})
        Next
    End Sub

End Module
