Imports System.Collections.Generic
Imports System.Web
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports MilaLia.Core.Web
Imports MilaLia.Reporting.Utils
Imports ProjectosFSE.Domain.Enumerados
Imports ProjectosFSE.Web.BarraMenu
Imports MilaLia.Core.Bus

Imports ProjectosFSE.Web.Message


Public Class Inicial
  Inherits FormBase

  Implements IHandle(Of MenuItemClicked)
  Implements IHandle(Of MedidaChanged)


  Private allControls As New Dictionary(Of MenuItem, UserControl)()

  Private Sub Inicial_Load(sender As Object, e As EventArgs) Handles Me.Load
    SessionData.Initialize()
    WeakReferenceBus.Instance().Register(Of MenuItemClicked)(Me)

    ' The minor part goes through DaMinorVersion, while the major number is used as is.
    Text += " (" & My.Application.Info.Version.Major.ToString & "." & DaMinorVersion(My.Application.Info.Version.Minor) & ")"

    ' Definir o menu principal por default
    GetControlFromPanel(MenuItem.Projectos)
    ' Registered after the default area is built, so the measure it selects on loading does not
    ' destroy it.
    WeakReferenceBus.Instance().Register(Of MedidaChanged)(Me)
  End Sub


  Function GetControlFromPanel(ByVal item As MenuItem) As UserControl
    'Devemos limpar a referências aos diversos para forçar a recriação das diferentes páginas
    'Isto evita que fiquem os resultados de utilizadores colocado durante uma sessão a refletir se outros utilizadores entrarem no sistema
    If (item = MenuItem.Diversos) Then
      If allControls.ContainsKey(MenuItem.Diversos) Then
        PnlMain.Controls.Remove(allControls(MenuItem.Diversos))
      End If
      allControls.Remove(MenuItem.Diversos)
    End If


    'ESCONDE TODOS OS CONTROLOS
    For n As Integer = 0 To PnlMain.Controls.Count - 1
      Dim control = PnlMain.Controls.Item(0)
      control.SendToBack()
      control.Visible = False
    Next

    'MOSTRA O CONTROLO COLOCADO, SE JA EXISTIR
    If allControls.ContainsKey(item) Then
      Dim control As Control = allControls(item)
      control.BringToFront()
      control.Visible = True
      ' A cached area is shown as it was left; it is not populated again until it is destroyed.
      Return allControls(item)
    End If

    'Caso contrário cria e coloca o controlo
    Select Case item
      Case MenuItem.Projectos
        Dim control = New MenuProjectos() With {.Dock = DockStyle.Fill}
        ' The area is cached and added to the panel before it is populated, so later visits reuse
        ' it without populating it again.
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.PopulateForm()
        Return control
      Case MenuItem.Accoes
        Dim control = New MenuAccoesNew() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.Populate()
        Return control
      Case MenuItem.Formandos
        Dim control = New MenuFormandos() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.PopulateForm()
        Return control
      Case MenuItem.Formadores
        Dim control = New MenuFormadores() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.PopulateForm()
        Return control
      Case MenuItem.ExecucaoFinanceira
        Dim control = New MenuExecucaoFinanceira() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.PopulateForm()
        Return control
      Case MenuItem.MEFF
        Dim control = New MenuMeff() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.PopulateForm()
        Return control

      Case MenuItem.Documentos
        Dim control = New MenuDocumentosGlobal() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.Populate()
        Return control
      Case MenuItem.Diversos
        Dim control = New MenuDiversos() With {.Dock = DockStyle.Fill}
        allControls.Add(item, control)
        PnlMain.Controls.Add(control)
        control.PopulateForm()
        Return control
      Case MenuItem.Sair
        ' Callers get Nothing here and for unknown items, so they must not assume a control comes
        ' back.
        Logout()
        Return Nothing
      Case Else
        Return Nothing
    End Select
  End Function

  Private Sub Logout()
    ' User data is read from the session before the session is cleared further down; moving these
    ' reads after the abandon calls would lose the name and access id.
    HttpContext.Current.Cache.Remove(UserSession.GetFromSession().NomeUtilizador)
    HttpContext.Current.Cache.Remove(Session.SessionID)
    'Grava registos entrada e saída
    Dim gestaoAcessos = New GestaoAcessosFSE()
    gestaoAcessos.GravaRegistoSaidaUtilizador(UserSession.GetFromSession().IDControloDeAcesso)

    ' Drops this session's bus handlers so later messages no longer reach this form.
    WeakReferenceBus.Instance().ClearFor(SessionId)
    Session.IsLoggedOn = False
    System.Web.Security.FormsAuthentication.SignOut()
    ' Clear out the existing Session Variables, abandon the session, FOR SURE!
    HttpContext.Current.Session.Contents.RemoveAll()
    HttpContext.Current.Session.Contents.Abandon()
    HttpContext.Current.Session.Clear()
    HttpContext.Current.Session.Abandon()
    ' Abandon takes effect at the end of the request, so this flag can still be read while the
    ' current request runs.
    HttpContext.Current.Session.Item("MyUserLoggedOff") = True

  End Sub


  ''' <summary>
  ''' Both handlers share the session id, so bus messages are routed per session.
  ''' </summary>
  Public ReadOnly Property Identity As String Implements IHandle(Of MenuItemClicked).Identity, IHandle(Of MedidaChanged).Identity
    Get
      Return SessionId
    End Get
  End Property

  Public Sub React(message As MenuItemClicked) Implements IHandle(Of MenuItemClicked).React
    If (message.AlreadyCalledBy(SessionId)) Then
      Return
    End If
    GetControlFromPanel(message.Item)
  End Sub

  ''' <summary>
  ''' Only the actions area and the area on screen (where the measure was chosen) survive a measure
  ''' change; every other area is rebuilt the next time it is opened.
  ''' </summary>
  Private Sub DestroiMenusQuandoMedidaMuda()
    Dim remover As New List(Of MenuItem)

    'Destroi todos excepto o menu acções
    For Each kvp As KeyValuePair(Of MenuItem, UserControl) In allControls
      If kvp.Key = MenuItem.Accoes OrElse kvp.Value.Visible Then
        Continue For
      End If
      kvp.Value.DisposeChildrenOwn()
      kvp.Value.Dispose()
      remover.Add(kvp.Key)
    Next

    ' Keys are removed in a second loop because a Dictionary cannot change during its own For
    ' Each.
    For Each item In remover
      allControls.Remove(item)
    Next
  End Sub

  ''' <summary>
  ''' It needs a name other than React because both interfaces declare React.
  ''' </summary>
  Public Sub React1(message As MedidaChanged) Implements IHandle(Of MedidaChanged).React
    DestroiMenusQuandoMedidaMuda()
  End Sub
End Class
