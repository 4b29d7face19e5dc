' Gathers static helpers that open the application's modal dialogs: two- and three-option
' questions, plain warnings, yes/no questions and an error list. Each helper creates a new form,
' fills in its text, wires the caller's actions to the form's events and then calls ShowDialog.
' The actions therefore run from those events when the user acts, not from the helper itself.
' Shorter overloads only fill in defaults, such as "AVISO" as the title and Nothing for omitted
' actions, before delegating to the fullest overload in their group.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.ComponentModel
Imports MilaLia.Core.Extensions

Public Class MyMsg

    ''' <summary>
    ''' Standard warning texts are stored in Description attributes; the W overloads that take a
    ''' member show that text, and any {0} in it is filled from the caller's arguments.
    ''' </summary>
    Friend Enum MyWarnings As Integer

        <Description("Não selecionou a turma.")>
        NaoSelecionouATurma

        <Description("Não selecionou o(a) aluno(a).")>
        NaoSelecionouOAluno

        <Description("Não existem registos para imprimir.")>
        NaoExistemRegistosParaImprimir

        <Description("Dados gravados com sucesso.")>
        DadosGravadosComSucesso

        ''' <summary>
        ''' This one needs an argument through W(body, args); for example, an args value of "12"
        ''' gives "Foram importados 12 registo(s) com sucesso."
        ''' </summary>
        <Description("Foram importados {0} registo(s) com sucesso.")>
        ForamImportadosXRegistosComSucesso

        <Description("Ainda não existe informação sobre o estágio deste(a) aluno(a).")>
        FaltaDeInformacaoSobreEstagioDoAluno

    End Enum

#Region "Pergunta de decisao"

    Public Shared Sub Op(ByVal body As String, ByVal opOne As String, ByVal opTwo As String, ByVal one As Action, ByVal two As Action)
        Op(body, "AVISO", opOne, opTwo, one, two)
    End Sub

    Public Shared Sub Op(ByVal body As String, ByVal opOne As String, ByVal opTwo As String, ByVal opTres As String, ByVal one As Action, ByVal two As Action, ByVal tres As Action)
        Op(body, "AVISO", opOne, opTwo, opTres, one, two, tres)
    End Sub

    ''' <summary>
    ''' This uses the same dialog as OpExtended, so both paths behave alike; an option whose action
    ''' is Nothing still closes the dialog but runs nothing.
    ''' </summary>
    Public Shared Sub Op(ByVal body As String, ByVal subject As String, ByVal opOne As String, ByVal opTwo As String, ByVal one As Action, ByVal two As Action)
        ' create the dialog
        Dim msgBox As New JEscolheUmaDeDuasOpcoesExtended
        ' register callbacks
        If (one IsNot Nothing) Then AddHandler msgBox.OpcaoUm, AddressOf one.Invoke
        If (two IsNot Nothing) Then AddHandler msgBox.OpcaoDois, AddressOf two.Invoke
        ' populate form
        msgBox.PopulateForm(subject, body, opOne, opTwo)
        ' show dialog
        msgBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' This uses the three-option dialog, which exposes a third event, OpcaoTres, for the extra
    ''' choice.
    ''' </summary>
    Public Shared Sub Op(ByVal body As String, ByVal subject As String, ByVal opOne As String, _
                ByVal opTwo As String, ByVal opTres As String, ByVal one As Action, ByVal two As Action, ByVal tres As Action)
        ' create the dialog
        Dim msgBox As New JEscolheUmaDeTresOpcoes
        ' register callbacks
        If (one IsNot Nothing) Then AddHandler msgBox.OpcaoUm, AddressOf one.Invoke
        If (two IsNot Nothing) Then AddHandler msgBox.OpcaoDois, AddressOf two.Invoke
        If (tres IsNot Nothing) Then AddHandler msgBox.OpcaoTres, AddressOf tres.Invoke
        ' populate form
        msgBox.PopulateForm(subject, body, opOne, opTwo, opTres)
        ' show dialog
        msgBox.ShowDialog()
    End Sub

    Public Shared Sub OpExtended(ByVal body As String, ByVal opOne As String, ByVal opTwo As String, ByVal one As Action, ByVal two As Action)
        OpExtended(body, "AVISO", opOne, opTwo, one, two)
    End Sub

    Public Shared Sub OpExtended(ByVal body As String, ByVal subject As String, ByVal opOne As String, ByVal opTwo As String, ByVal one As Action, ByVal two As Action)
        ' create the dialog
        Dim msgBox As New JEscolheUmaDeDuasOpcoesExtended
        ' register callbacks
        If (one IsNot Nothing) Then AddHandler msgBox.OpcaoUm, AddressOf one.Invoke
        If (two IsNot Nothing) Then AddHandler msgBox.OpcaoDois, AddressOf two.Invoke
        ' populate form
        msgBox.PopulateForm(subject, body, opOne, opTwo)
        ' show dialog
        msgBox.ShowDialog()
    End Sub

    Public Shared Sub Op(ByVal body As String, ByVal opOne As String, ByVal opTwo As String, ByVal one As Action(Of Object), ByVal one_param As Object, ByVal two As Action(Of Object), ByVal two_param As Object)
        Op(body, "AVISO", opOne, opTwo, one, one_param, two, two_param)
    End Sub


    ''' <summary>
    ''' Each lambda captures its action together with its parameter, so the parameter given here is
    ''' passed to the action when that option is clicked.
    ''' </summary>
    Public Shared Sub Op(ByVal body As String, ByVal subject As String, ByVal opOne As String, ByVal opTwo As String, ByVal one As Action(Of Object), ByVal one_param As Object, ByVal two As Action(Of Object), ByVal two_param As Object)
        Dim msgBox As New JEscolheUmaDeDuasOpcoesExtended

        ' A handler is added only for an action that is not Nothing, so the handler never
        ' invokes a Nothing action passed to this call.
        If (one IsNot Nothing) Then AddHandler msgBox.OpcaoUm, Sub() one.Invoke(one_param)
        If (two IsNot Nothing) Then AddHandler msgBox.OpcaoDois, Sub() two.Invoke(two_param)

        msgBox.PopulateForm(subject, body, opOne, opTwo)

        msgBox.ShowDialog()
    End Sub

#End Region

#Region "Mensagem de aviso"

    ''' <summary>
    ''' The string second argument makes this the title overload; W(body, closed) takes an Action
    ''' instead.
    ''' </summary>
    Friend Shared Sub W(ByVal body As String, ByVal subject As String)
        W(body, subject, Nothing)
    End Sub

    Friend Shared Sub W(ByVal body As String, ByVal closed As Action)
        W(body, "AVISO", closed)
    End Sub

    Friend Shared Sub W(ByVal body As String)
        W(body, "AVISO", Nothing)
    End Sub

    ''' <summary>
    ''' The text is shown as it stands, so {0} placeholders are not filled here; the ParamArray
    ''' overload fills them.
    ''' </summary>
    Friend Shared Sub W(ByVal body As MyWarnings)
        W(body.GetDescription, "AVISO", Nothing)
    End Sub

    ''' <summary>
    ''' String.Format fills {0}, {1} and so on from args in order; passing fewer args than there are
    ''' placeholders makes String.Format throw a FormatException.
    ''' </summary>
    Friend Shared Sub W(ByVal body As MyWarnings, ByVal ParamArray args As String())
        W(String.Format(body.GetDescription, args), "AVISO", Nothing)
    End Sub

    ''' <summary>
    ''' This is the fullest warning overload. Text and title are written straight into the form's
    ''' fields before it is shown, and the optional closed action runs on FormClosed however the
    ''' form was closed.
    ''' </summary>
    Friend Shared Sub W(ByVal body As String, ByVal subject As String, ByVal closed As Action)
        ' create the dialog
        Dim msgBox As New MyOwnMessageBox
        ' register callbacks
        msgBox._ConteudoMensagem = body
        msgBox._TituloMensagem = subject

        If (closed IsNot Nothing) Then AddHandler msgBox.FormClosed, Sub() closed.Invoke()
        ' show dialog
        msgBox.ShowDialog()
    End Sub

#End Region

#Region "Pergunta de SIM ou NAO com possibilidades diferentes conforme a acao do utilizador"

    Friend Shared Sub YN(ByVal body As String, ByVal subject As String, ByVal yes As Action)
        YN(body, subject, yes, Nothing)
    End Sub

    Friend Shared Sub YN(ByVal body As String, ByVal yes As Action, ByVal no As Action)
        YN(body, "AVISO", yes, no)
    End Sub

    Friend Shared Sub YN(ByVal body As String, ByVal yes As Action)
        YN(body, "AVISO", yes, Nothing)
    End Sub

    ''' <summary>
    ''' The yes and no actions are attached to BotaoSimClicked and BotaoNaoClicked; when an action
    ''' is Nothing, its button gets no handler.
    ''' </summary>
    Friend Shared Sub YN(ByVal body As String, ByVal subject As String, ByVal yes As Action, ByVal no As Action)
        Dim msgBox As New MyYesOrNoMessageBox
        ' register callbacks
        msgBox._ConteudoMensagem = body
        msgBox._TituloMensagem = subject
        If (yes IsNot Nothing) Then AddHandler msgBox.BotaoSimClicked, AddressOf yes.Invoke
        If (no IsNot Nothing) Then AddHandler msgBox.BotaoNaoClicked, AddressOf no.Invoke
        ' show dialog
        msgBox.ShowDialog()
    End Sub

    Friend Shared Sub YN(ByVal body As String, ByVal yes As Action(Of Object), ByVal yes_param As Object, ByVal no As Action(Of Object), ByVal no_param As Object)
        YN(body, "AVISO", yes, yes_param, no, no_param)
    End Sub

    ''' <summary>
    ''' Nothing is passed for the no action, so only the yes button has a handler.
    ''' </summary>
    Friend Shared Sub YN(ByVal body As String, ByVal subject As String, ByVal yes As Action(Of Object), ByVal yes_param As Object)
        YN(body, subject, yes, yes_param, Nothing, Nothing)
    End Sub

    Friend Shared Sub YN(ByVal body As String, ByVal yes As Action(Of Object), ByVal yes_param As Object)
        YN(body, "AVISO", yes, yes_param, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' This is the fullest yes/no overload with parameters: each action is called with the object
    ''' given alongside it when its button is clicked.
    ''' </summary>
    Friend Shared Sub YN(ByVal body As String, ByVal subject As String, ByVal yes As Action(Of Object), ByVal yes_param As Object, ByVal no As Action(Of Object), ByVal no_param As Object)
        Dim msgBox As New MyYesOrNoMessageBox
        ' register callbacks
        msgBox._ConteudoMensagem = body
        msgBox._TituloMensagem = subject
        ' A handler is registered only for a non-Nothing action, which keeps the handlers
        ' from invoking Nothing passed to this call.
        If (yes IsNot Nothing) Then AddHandler msgBox.BotaoSimClicked, Sub() yes.Invoke(yes_param)
        If (no IsNot Nothing) Then AddHandler msgBox.BotaoNaoClicked, Sub() no.Invoke(no_param)
        ' show dialog
        msgBox.ShowDialog()
    End Sub

#End Region

#Region "Mensagens de erros"

    ''' <summary>
    ''' Opens the error-list dialog with the given text; it takes no title and no callbacks.
    ''' </summary>
    Friend Shared Sub ProgressErrors(ByVal body As String)
        Dim msgBox As New JErrosProgressBar
        ' populate form
        msgBox.PopulateForm(body)
        ' show dialog
        msgBox.ShowDialog()
    End Sub

#End Region

End Class
