' Shows the projects of the session's current measure in a grid and lets the user add, edit,
' delete and synchronise them. PopulateForm is the entry point: it fills the grid, newest start
' date first, and raises ProjetoSelecionado for the current row. Add and edit dialogs call
' PopulateForm again through their Saved event, and a MedidaChanged message from the bus does the
' same through React. Synchronisation asks for a date, copies the selected project and application
' settings into fields, runs Sincroniza as an ASyncTask, and then Finalizar publishes the result.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports Gizmox.WebGUI.Forms.DataPaging
Imports MilaLia.Core
Imports ProjectosFSE.Web.Extensions
Imports MilaLia.Core.Web
Imports ProjectosFSE.Web.Message
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Bus
Imports MilaLia.Core.Web.Extensions
Imports MilaLia.Core.Web.Extensions.UI
Imports MilaLia.Core.Web.Style

Public Class ListaProjectos
    Inherits UserControlBase
    Implements IHandle(Of MedidaChanged)

    Public Event ProjetoSelecionado(proj As Projecto)

    Dim sProj As ProjectosServices = New ProjectosServices
    ''' <summary>
    ''' These fields are filled by FazSinc just before the task starts, because Sincroniza receives
    ''' only the date as its argument.
    ''' </summary>
    Dim _temContab As Boolean
    Dim _IDMedida As Integer = 0
    Private _ProjectoActivo As Projecto = Nothing
    Dim _Ano As Integer = 0
    Dim _incluirFaltasRecuperadas As Boolean
    Dim _incluirFCT As Boolean
    Dim _recuperacaoPelaDataDaFalta As Boolean

    Dim _sincIBANS As Boolean
    ''' <summary>
    ''' Sincroniza writes this value and Finalizar reads it and publishes it.
    ''' </summary>
    Dim dataDeSincro As String = ""


    Sub New()

        ' This call is required by the WebGUI Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        WeakReferenceBus.Instance.Register(Of MedidaChanged)(Me)
    End Sub

    Public Sub PopulateForm()

        ' The button starts hidden and is shown only when the measure matches an application flag.
        ' Measure 1 needs TemProfissional, 2 or 11 need TemCEF, and 4 or 9 need TemEFA. When there
        ' is no current measure, the button stays hidden and the grid is left as it is.
        btnSincronisacao.Visible = False
        Dim m = SessionData.MedidaCorrente
        If m Is Nothing Then
            Exit Sub
        End If
        If (ApplicationHelper.GetFromApplication.TemProfissional And m.Pk_Medida = 1) OrElse (ApplicationHelper.GetFromApplication.TemCEF And m.Pk_Medida = 2) OrElse (ApplicationHelper.GetFromApplication.TemEFA And m.Pk_Medida.IsIn({4, 9})) OrElse (ApplicationHelper.GetFromApplication.TemCEF And m.Pk_Medida = 11) Then
            btnSincronisacao.Visible = True
        End If
        PreencheDadosIniciais(m.Pk_Medida)
        Styler.ForceApply(Me)
    End Sub

    Private Sub PreencheDadosIniciais(idMedida As Integer)
        If SessionData.MedidaCorrente Is Nothing Then
            Exit Sub
        End If
        PreencheDGProjectos(idMedida)
    End Sub

    Private Sub PreencheDGProjectos(idMedida As Integer)

        DGListaProjectos.Clear
        ' The projects are sorted by DataInicio in descending order, so the most recently started
        ' project comes first.
        For Each proj In sProj.GetProjectos(idMedida).OrderByDescending(Function(X) X.DataInicio).ToList
            ' The first column shows "A" or "T", and its tooltip gives the full word. PT2020
            ' projects count as "Trienal".
            Dim txt As String = "Anual"
            Dim ttp = "A"

            If proj.ProjetoPT2020 Then
                ttp = "T"
                txt = "Trienal"
            End If
            DGListaProjectos.Rows.Add(ttp, proj.Numero, proj.DataInicio.To_ddmmyyyy_ZeroPadded, proj.DataFim.To_ddmmyyyy_ZeroPadded, proj.Activo, proj.PercentagemFSE)
            ' The Projecto object is kept in the row Tag, and every handler below reads the
            ' project back from it.
            DGListaProjectos.LastRow().Tag = proj
            DGListaProjectos.LastRow.Cells(dgtA.Index).ToolTipText = txt


        Next

        ' Both buttons are disabled on an empty list, because sync and remove both read
        ' CurrentRow.Tag.
        btnSincronisacao.Enabled = (DGListaProjectos.Rows.Count > 0)
        CmdRemoverProjecto.Enabled = (DGListaProjectos.Rows.Count > 0)


        ' Raising the event after each reload keeps listeners in step with the list. When there
        ' are no rows, no event is raised.
        If DGListaProjectos.Rows.Count > 0 Then
            Dim p As Projecto = DirectCast(DGListaProjectos.CurrentRow.Tag, Projecto)
            RaiseEvent ProjetoSelecionado(p)
        End If
    End Sub

    Private Sub CmdAdicionarProjecto_Click(sender As Object, e As EventArgs) Handles CmdAdicionarProjecto.Click

        Using fq As JTipoProjeto = New JTipoProjeto()
            ' The dialog receives two callbacks, and the user's choice decides which project
            ' editor opens.
            fq.Populate(AddressOf AddProjetoAnual, AddressOf AddProjetoTrianual)
            fq.ShowDialog()
        End Using
    End Sub

    Private Sub AddProjetoTrianual()

        Dim fN As JProjectoPT2020 = New JProjectoPT2020
        fN.PopulateForm(Nothing)
        ' Saved is wired to PopulateForm, so the grid reloads after the dialog saves.
        AddHandler fN.Saved, AddressOf PopulateForm
        fN.ShowDialog()


    End Sub

    Private Sub AddProjetoAnual()

        Dim fN As J_InserirProjecto = New J_InserirProjecto
        fN.PopulateForm(Nothing)

        AddHandler fN.Saved, AddressOf PopulateForm
        fN.ShowDialog()
    End Sub

    Public Sub CmdRemoverProjecto_Click(sender As Object, e As EventArgs) Handles CmdRemoverProjecto.Click
        If DGListaProjectos.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar um projecto antes de o apagar!")
            Exit Sub
        End If
        Dim proj As Projecto = DGListaProjectos.CurrentRow.Tag

        Dim Lista As System.Collections.ObjectModel.Collection(Of Documento) = New FormandosServices().GetDocumentosDoProjecto(proj.Pk_Projecto)

        ' A project can be deleted only when it has no documents. Deletion then needs a Yes in the
        ' confirmation, which calls ApagarProjecto.
        If Lista.Count = 0 Then
            MyMsg.YN("Ao apagar o projecto, vai apagar todos os cursos, formandos e formadores relacionados com o mesmo!" & vbNewLine & "Deseja apagar o projecto?", AddressOf ApagarProjecto)
        Else
            MyMsg.W("Não pode apagar um projecto com documentos!")
        End If
    End Sub

    Private Sub ApagarProjecto()
        ' CurrentRow is read again at confirmation time, so the row current at that moment is the
        ' one deleted.
        Dim proj As Projecto = DGListaProjectos.CurrentRow.Tag
        Dim serv As ProjectosServices = New ProjectosServices
        serv.DeleteProjecto(proj.Pk_Projecto)
        PopulateForm()
        ' After the reload, the session's measure is refreshed.
        SessionData.ActulizaMedida(SessionData.MedidaCorrente)
    End Sub

    Private Sub btnSincronisacao_Click(sender As Object, e As EventArgs) Handles btnSincronisacao.Click
        Dim f As JPedidoDeDatas = New JPedidoDeDatas()
        ' DataEscolhida passes the chosen date and the IBAN choice to FazSinc.
        AddHandler f.DataEscolhida, AddressOf FazSinc

        f.ShowDialog()
    End Sub

    Private Sub FazSinc(data As Date, ibans As Boolean)

        Dim proj As Projecto = DGListaProjectos.CurrentRow.Tag
        _sincIBANS = ibans
        _IDMedida = proj.Fk_Medida
        _ProjectoActivo = proj
        ' The year comes from the start date. For example, a project starting on 01/09/2021
        ' synchronises year 2021.
        _Ano = proj.DataInicio.Year
        _temContab = ApplicationHelper.GetFromApplication.TemInovarContabilidade
        _incluirFaltasRecuperadas = ApplicationHelper.GetFromApplication.ConsiderarFaltasRecuperadas
        _incluirFCT = ApplicationHelper.GetFromApplication.IncluirSumariosNormaisFCT
        _recuperacaoPelaDataDaFalta = ApplicationHelper.GetFromApplication.RecuperarPelaDataDaFalta
        Dim profsIncorrectos As List(Of String) = New SincronizacaoService().DaProfsInvalidos(_Ano)
        ' Sync runs only when the list of invalid entries is empty. Otherwise each entry is shown
        ' on its own line and nothing is synchronised.
        If profsIncorrectos?.Count = 0 Then
            Dim t As ASyncTask = New ASyncTask(300, String.Empty)
            ' Sincroniza receives the chosen date as dataAte, and Finalizar runs once the task has
            ' finished.
            t.Run(AddressOf Sincroniza, data, AddressOf Finalizar)
        Else
            MyMsg.ProgressErrors(String.Join(vbNewLine, profsIncorrectos))
        End If

    End Sub


    Private Sub Sincroniza(dataAte As Date)
        Dim serv As SincronizacaoService = New SincronizacaoService()

        ' The returned string is kept so that Finalizar can publish it.
        dataDeSincro = serv.FazSincronizacao(_IDMedida, _ProjectoActivo, _Ano, _temContab, Nothing, dataAte, _incluirFaltasRecuperadas, _incluirFCT, _recuperacaoPelaDataDaFalta)
    End Sub
    Private Sub Finalizar()

        ' NovaDataSinc and CursoSaved are both tagged with this session's id, so handlers can tell
        ' which session sent them.
        WeakReferenceBus.Instance.Publish(Of NovaDataSinc)(New NovaDataSinc(Me.SessionId, dataDeSincro))
        MyMsg.W("Os dados foram sincronizados com sucesso!")
        WeakReferenceBus.Instance.Publish(Of CursoSaved)(New CursoSaved(Me.SessionId))
    End Sub

    Private Sub DGListaProjectos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaProjectos.CellClick
        ' The row's Tag gives the project that is passed to listeners.
        If DataGrids.SkipCellClick(DGListaProjectos, e) Then Exit Sub

        Dim proj As Projecto = DGListaProjectos.Rows(e.RowIndex).Tag

        RaiseEvent ProjetoSelecionado(proj)

    End Sub

    Private Sub DGListaProjectos_CellDoubleClick1(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaProjectos.CellDoubleClick
        If DataGrids.SkipCellClick(DGListaProjectos, e) Then Exit Sub
        Dim proj As Projecto = DGListaProjectos.Rows(e.RowIndex).Tag
        ' PT2020 projects open in JProjectoPT2020 and all others in J_InserirProjecto. Both
        ' editors reload the grid on Saved.
        If proj.ProjetoPT2020 Then
            Dim fN As JProjectoPT2020 = New JProjectoPT2020
            fN.PopulateForm(proj)
            AddHandler fN.Saved, AddressOf PopulateForm
            fN.ShowDialog()
            Exit Sub
        End If

        Dim f As J_InserirProjecto = New J_InserirProjecto
        f.PopulateForm(proj)
        AddHandler f.Saved, AddressOf PopulateForm
        f.ShowDialog()
    End Sub

    Public ReadOnly Property Identity As String Implements MilaLia.Core.Bus.IHandle(Of MedidaChanged).Identity
        Get
            ' The handler identifies itself to the bus by the session id.
            Return Me.SessionId
        End Get
    End Property

    Public Sub React(message As MedidaChanged) Implements MilaLia.Core.Bus.IHandle(Of MedidaChanged).React
        ' Clearing here empties the grid even when there is no current measure, a case where
        ' PopulateForm exits before it reaches its own Clear.
        DGListaProjectos.Clear
        PopulateForm()
    End Sub
End Class
