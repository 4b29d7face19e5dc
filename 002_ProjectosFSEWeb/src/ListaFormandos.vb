' Shows the trainees of the active project in a grid and lets the user add, remove, edit and
' filter them. On load the control registers with a weak-reference bus for three messages: a saved
' trainee or a project change triggers a reload, and a search filters the list. The inicio flag
' gates PopulateForm, so a load runs only while it is True, and each path that needs fresh data
' sets it first. lFormandos keeps the full loaded list, and the grid shows either all of it or a
' filtered subset.
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Extensions.UI
Imports ProjectosFSE.Web.Extensions
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Web.Message
Imports ProjectosFSE.Dto

Public Class ListaFormandos
    Inherits UserControlBase
    Implements IHandle(Of FormandoSaved)
    Implements IHandle(Of PesquisaEfectuada)
    Implements IHandle(Of ProjectoChanged)
    Dim sFormandos As New FormandosServices
    ''' <summary>
    ''' True means the next PopulateForm call reloads from the services. It is reset to False only
    ''' after a successful load.
    ''' </summary>
    Private inicio As Boolean = True
    ''' <summary>
    ''' Full unfiltered list; searches filter from here, not from the grid rows.
    ''' </summary>
    Dim lFormandos As New List(Of DadosFormandoView)

    Private Sub ListaFormandos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WeakReferenceBus.Instance().Register(Of FormandoSaved)(Me)
        WeakReferenceBus.Instance().Register(Of PesquisaEfectuada)(Me)
        WeakReferenceBus.Instance().Register(Of ProjectoChanged)(Me)
        Styler.ForceApply(Me)
    End Sub

    Public Sub PopulateForm()
        If inicio Then
            CmdAdicionarFormando.Enabled = True
            CmdRemoverFormando.Enabled = True
            Dim medidaCorrente As Medida = SessionData.MedidaCorrente
            ' And binds tighter than OrElse, so this reads (medida 1 and TemProfissional) or
            ' (medida 2 and TemCEF) or (TemEFA and medida 4 or 9). For example, Pk_Medida 9 with
            ' TemEFA set disables both buttons.
            If medidaCorrente.Pk_Medida = 1 And GetFromApplication().TemProfissional OrElse
               medidaCorrente.Pk_Medida = 2 And GetFromApplication().TemCEF OrElse
               GetFromApplication().TemEFA And (medidaCorrente.Pk_Medida = 4 Or medidaCorrente.Pk_Medida = 9) Then
                CmdAdicionarFormando.Enabled = False
                CmdRemoverFormando.Enabled = False
            End If

            ' With no active project the method exits before clearing inicio, so the next call
            ' tries to load again.
            If SessionData.ProjectoActivo Is Nothing Then
                DGFormandos.Clear()
                Exit Sub
            End If
            Dim lForms = sFormandos.GetFormandosDoProjecto(SessionData.ProjectoActivo)
            ' Replaces the stored list wholesale, which drops any earlier search filter.
            lFormandos = sFormandos.GetDadosFormandos(lForms, GetFromApplication().TemProfissional, SessionData.MedidaCorrente.Pk_Medida)
            PreencheDGFormandos(lFormandos)
            inicio = False
        End If
    End Sub


    ''' <summary>
    ''' Toggles only the personal-data columns; the identifying columns such as name and class stay
    ''' visible.
    ''' </summary>
    Public Sub SetRGPD(visivel As Boolean)
        dgtNacionalidade.Visible = visivel
        dgtTipoDoc.Visible = visivel
        dgtDocId.Visible = visivel
        dgtNascimento.Visible = visivel
        dgtSexo.Visible = visivel
        dgtMorada.Visible = visivel
        dgtCodPostal.Visible = visivel
        dgtTelefone.Visible = visivel
        dgtHabilitacoes.Visible = visivel
        dgtEscalao.Visible = visivel
        dgtAse.Visible = visivel
        dgtSitEmp.Visible = visivel
        dgtNIB.Visible = visivel
    End Sub

    ''' <summary>
    ''' Returns the stored full list instance, not the filtered grid contents.
    ''' </summary>
    Public Function GetInfoParaLogRGPD() As List(Of DadosFormandoView)
        Return lFormandos
    End Function

    Private Sub PreencheDGFormandos(linhas As List(Of DadosFormandoView))
        DGFormandos.Clear()
        If linhas IsNot Nothing Then

            DGFormandos.Clear()

            For Each dadosFormando In linhas
                DGFormandos.Rows.Add(
                    dadosFormando.Financiado, dadosFormando.Processo, dadosFormando.Nome, dadosFormando.Turma,
                    dadosFormando.NCurso, dadosFormando.NAccao, dadosFormando.Nacionalidade,
                    dadosFormando.TipoDocumento, dadosFormando.NDocIdent, dadosFormando.DataNascimento,
                    dadosFormando.Sexo, dadosFormando.Morada, dadosFormando.Postal, dadosFormando.Telefone,
                    dadosFormando.Habilitacoes, dadosFormando.EscalaoRendimento, dadosFormando.AbrangidoASE,
                    dadosFormando.Emprego, dadosFormando.SituacaoFormando,
                    dadosFormando.NIB)
                ' Remove, delete and double-click read the view object back from this Tag.
                DGFormandos.LastRow.Tag = dadosFormando
            Next

            ' Sorting by name means grid row order differs from lFormandos order.
            DGFormandos.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    Sub CmdRemoverFormando_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdRemoverFormando.Click
        If DGFormandos.CurrentRow Is Nothing Then
            Call "Tem que selecionar um formando antes de o apagar!".W()
            Exit Sub
        End If

        Dim dFormando As DadosFormandoView = CType(DGFormandos.CurrentRow.Tag, DadosFormandoView)
        Dim srv As New FormandosServices()
        If srv.CheckApagarFormando(dFormando.Pk_Formando, SessionData.ProjectoActivo.Pk_Projecto) Then
            ' ApagarFormando runs as the confirmation callback and reads CurrentRow again at that
            ' moment.
            YN("Tem a certeza que quer apagar este formando?", AddressOf ApagarFormando)
        Else
            Call "Não pode apagar um formando com documentos!".W()
        End If
    End Sub

    ''' <summary>
    ''' Removes the trainee from storage, the full list and the grid, so later searches no longer
    ''' find it without a reload.
    ''' </summary>
    Private Sub ApagarFormando()
        Dim dgrLinha As DataGridViewRow = DGFormandos.CurrentRow
        Dim dFormando As DadosFormandoView = CType(dgrLinha.Tag, DadosFormandoView)
        sFormandos.DeleteFormando(dFormando.Pk_Formando)
        lFormandos.Remove(dFormando)
        DGFormandos.Rows.Remove(dgrLinha)
    End Sub

    Private Sub CmdAdicionarFormando_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdAdicionarFormando.Click
        ' Forces a reload, which runs when the dialog is disposed through the Disposed handler.
        inicio = True
        Dim theForm As New J_Formando
        theForm.PopulateForm(Nothing)
        AddHandler theForm.Disposed, AddressOf PopulateForm
        theForm.ShowDialog()
    End Sub

    Public Sub React(message As FormandoSaved) Implements IHandle(Of FormandoSaved).React
        inicio = True
        PopulateForm()
    End Sub

    ''' <summary>
    ''' One identity, the session id, serves all three bus subscriptions.
    ''' </summary>
    Public Shadows ReadOnly Property Identity As String Implements IHandle(Of FormandoSaved).Identity, IHandle(Of PesquisaEfectuada).Identity, IHandle(Of ProjectoChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(message As PesquisaEfectuada) Implements IHandle(Of PesquisaEfectuada).React
        FazPesquisa(message.Texto)
    End Sub

    ''' <summary>
    ''' Processo needs an exact string match, while the other fields use case-insensitive substring
    ''' matching via ToUpper. For example, "ana" matches the name "Mariana". Empty text matches
    ''' every row whose name is not null, because Contains("") is true.
    ''' </summary>
    Public Sub FazPesquisa(TextoProcura As String)
        Dim fResultados = (From x As DadosFormandoView In lFormandos
                           Where x.Processo.ToString = TextoProcura _
                                OrElse x.Nome.ToUpper.Contains(TextoProcura.ToUpper) _
                                OrElse x.Turma.ToUpper.Contains(TextoProcura.ToUpper) _
                                OrElse x.NDocIdent.ToUpper.Contains(TextoProcura.ToUpper))

        PreencheDGFormandos(fResultados.ToList)
    End Sub


    Public Sub React(message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        inicio = True
        PopulateForm()
    End Sub

    Private Sub DGFormandos_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFormandos.CellDoubleClick
        If DGFormandos.SkipCellClick(e) Then Exit Sub

        Dim dadosFormando As DadosFormandoView = CType(DGFormandos.Rows(e.RowIndex).Tag, DadosFormandoView)
        ' The edit dialog takes the DAL entity mapped from the row's view object. This path
        ' neither sets inicio nor hooks Disposed.
        Dim dFormando As Domain.DAL.Formando = dadosFormando.MapToDal()
        Dim theForm As New J_Formando()

        theForm.PopulateForm(dFormando)
        theForm.ShowDialog()

    End Sub
End Class
