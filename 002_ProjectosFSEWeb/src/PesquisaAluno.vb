' Lets the user pick a student and hands the choice back through the callback given to
' PopulateForm, which must run first because it creates the service and stores that callback. In
' ident mode the grid starts empty and each Enter search queries the ident service. Otherwise the
' grid is filled once with the active project's students, and Enter only highlights matching rows.
' Each row keeps its source record in Tag, an IdentAluno or a Formando depending on the mode. A
' double-click, or a lone ident hit, packs that record into an AlunoWrapper, closes the form and
' invokes the callback.
Imports MilaLia.Core.Web.Style
Imports ProjectosFSE.Domain.DAL
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.DALIDENT
Imports MilaLia.Core.Extensions
Imports ProjectosFSE.DAL

Public Class PesquisaAluno

    Private servico As DocumentosFormandoServices
    Private _Pk_Projecto As Integer
    ''' <summary>
    ''' Chooses the mode for the whole form: it decides what type the row Tags hold and how Enter
    ''' searches.
    ''' </summary>
    Private EstaNoIDent As Boolean = False
    Dim myStudentSelected As Action(Of AlunoWrapper)

    Public Sub PopulateForm(
            ByVal studentSelected As Action(Of AlunoWrapper),
            Pk_Projecto As Integer, Optional ProcuraNoIdent As Boolean = False)
        'apply style
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        myStudentSelected = studentSelected
        servico = New DocumentosFormandoServices
        _Pk_Projecto = Pk_Projecto
        ' In ident mode nothing is loaded up front; rows appear only after a search of at least 3
        ' characters.
        If ProcuraNoIdent Then
            EstaNoIDent = True
        Else
            PreencheGridAlunos()
        End If

    End Sub

    Private Sub PreencheGridAlunoIdent()

        ' Each call replaces the grid contents with the result for the current search text.
        Dim lista = servico.GetListaAlunosIdent(txtPesquisa.Text)

        DGAlunos.Clear()
        For Each _linha In lista
            Me.DGAlunos.Rows.Add(_linha.NumeroProcesso, _linha.Nome)
            DGAlunos.LastRow.Tag = _linha

        Next

        DGAlunos.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)

        ' A search with exactly one match skips the double-click and returns that student at once;
        ' zero or several matches leave the grid for the user.
        If lista.Count = 1 Then

            Dim wrapper = New AlunoWrapper(lista.First.NumeroProcesso.ToString, lista.First.Nome, lista.First.Nascimento.To_ddmmyyyy_ZeroPadded, lista.First.Sexo, lista.First.Id_Nacionalidade, lista.First.Residencia,
                           lista.First.Id_Codigo_Postal, lista.First.Id_TipoDocIdent, lista.First.OutroDocIdent, lista.First.TELEFONE1)
            Me.Close()
            Me.Dispose()
            Me.myStudentSelected.Invoke(wrapper)
        End If

    End Sub

    Private Sub PreencheGridAlunos()

        ' Reads the project from SessionData rather than from _Pk_Projecto.
        Dim lista = servico.GetAlunosDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)
        DGAlunos.Clear()
        For Each _linha In lista
            Me.DGAlunos.Rows.Add(_linha.Processo, _linha.Nome)
            ' Tag keeps the Formando so the double-click and Enter handlers can read it back.
            DGAlunos.LastRow.Tag = _linha
        Next

        DGAlunos.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)

    End Sub


    Private Sub DGAlunos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAlunos.CellDoubleClick

        ' RowIndex below 0 means the header was clicked, so no student is chosen.
        If Not DGAlunos.CurrentRow Is Nothing AndAlso e.RowIndex >= 0 Then

            Dim proc As String = ""
            Dim nome As String = ""
            Dim nascimento As String = ""
            Dim sexo As String = ""
            Dim nacionalid As Integer = 0
            Dim morada As String = ""
            Dim codpostal As Integer = 0
            Dim tipoDoc As Integer = 0
            Dim numDoc As String = ""
            Dim Telefone As String = ""

            Dim wrapper As AlunoWrapper
            Dim f As Domain.DAL.Formando = Nothing

            If EstaNoIDent Then

                ' In ident mode the Tag was set by PreencheGridAlunoIdent, so it holds an
                ' IdentAluno.
                Dim current As IdentAluno = DGAlunos.CurrentRow.Tag
                proc = current.NumeroProcesso.ToString
                nome = current.Nome
                nascimento = current.Nascimento.To_ddmmyyyy_ZeroPadded
                sexo = current.Sexo
                nacionalid = current.Id_Nacionalidade
                morada = current.Residencia
                codpostal = current.Id_Codigo_Postal
                tipoDoc = current.Id_TipoDocIdent
                numDoc = current.OutroDocIdent
                Telefone = current.TELEFONE1

                wrapper = New AlunoWrapper(proc, nome, nascimento, sexo, nacionalid, morada, codpostal,
                           tipoDoc, numDoc, Telefone)


            Else

                ' In project mode the text fields stay empty and the numbers stay 0; the caller
                ' gets the data through the wrapper's Formando.
                f = DGAlunos.CurrentRow.Tag
                wrapper = New AlunoWrapper(proc, nome, nascimento, sexo, nacionalid, morada, codpostal,
                           tipoDoc, numDoc, Telefone,
                           f)


            End If

            Me.Close()
            Me.Dispose()
            Me.myStudentSelected.Invoke(wrapper)

        End If

    End Sub

    Private Sub txtPesquisa_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPesquisa.EnterKeyDown

        Dim mytext As String = Trim(txtPesquisa.Text)
        ' Length is checked after trimming, so "ab  " counts as 2 and only shows the warning.
        If mytext.Length < 3 Then
            MyMsg.W("O Texto de pesquisa tem que ter no minimo 3 caracteres!")
            Exit Sub
        End If

        ' Goes back to the first page so a match, or the new ident result, is visible.
        Me.DGAlunos.CurrentPage = 1

        If Me.EstaNoIDent Then
            'pesquisar e preencher a grid
            PreencheGridAlunoIdent()
        Else

            ' Searches only rows already in the grid; nothing is queried here.
            For Each row As DataGridViewRow In DGAlunos.Rows
                Dim formando As Domain.DAL.Formando = row.Tag
                'Primeiro procuramos pelo processo
                If IsNumeric(mytext) Then
                    ' Numeric text must equal the whole process number: "123" matches 123 but not
                    ' 1234.
                    If formando.Processo.ToString = mytext Then
                        DGAlunos.MoveRowAndSelect(row.Index, 0)
                    End If
                Else
                    'Depois procuramos pelo Nome
                    If formando.Nome.ToUpper.Contains(mytext.ToUpper) Then
                        ' Name search is a case-insensitive substring, so "sil" matches "Silva".
                        ' Each matching row is moved and selected in turn.
                        DGAlunos.MoveRowAndSelect(row.Index, 0)
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Carries the chosen student back to the caller. Only the project-mode path supplies a
    ''' Formando; the ident paths fill the other fields and leave it Nothing.
    ''' </summary>
    Public Class AlunoWrapper

        Public Sub New(proc As String, nome As String, nascimento As String, sex As String, naci As Integer,
                       residencia As String, cp As Integer,
                       tipodoc As Integer, numDoc As String, telf As String,
                       Optional ByVal f As Domain.DAL.Formando = Nothing)
            Me.Processo = proc
            Me.NomeFormando = nome
            Me.DataNascimento = nascimento
            Me.Sexo = sex
            Me.Nacionalidade = naci
            Me.Morada = residencia
            Me.CodigoPostal = cp
            Me.TipoDocIdentificacao = tipodoc
            Me.NumeroDocIdentificacao = numDoc
            Me.Telefone = telf
            Me._Formando = f
        End Sub

        Public Property Telefone As String

        Private _Formando As Domain.DAL.Formando

        ''' <summary>
        ''' Read-only, so it can be set only through the constructor.
        ''' </summary>
        Public ReadOnly Property Formando As Domain.DAL.Formando
            Get
                Return _Formando
            End Get
        End Property

        Public Property Processo As String

        Public Property NomeFormando As String

        Public Property DataNascimento As String

        Public Property Sexo As String

        Public Property Nacionalidade As Integer

        Public Property Morada As String

        Public Property CodigoPostal As Integer

        Public Property TipoDocIdentificacao As Integer

        Public Property NumeroDocIdentificacao As String

    End Class

End Class
