' Lets the user pick which Accao records, shown as a checked list keyed by Pk_Accao, go with a
' document, then publishes the chosen keys on the weak-reference bus and closes. Callers fill the
' form through PopulateForm, which picks one of three fillers. The first lists the formador's
' Accao records, all checked. The second lists the project's records with those linked to the
' document checked. The third, when an aluno is given, shows a read-only list with only that
' aluno's Accao checked. Load wires the dirty warning to the save button.
Imports MilaLia.Core.Bus
Imports FSE = ProjectosFSE.Web.Message.CursosAdicionadosAoDocumento
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections

Public Class J_AdicionaCursosDocumentos
    Inherits MilaLia.Core.Web.FormBase

    ''' <summary>
    ''' Set only by PopulateForm and read only in the aluno branch of PreencheListaComTurmasCurso,
    ''' which can only be reached after PopulateForm has set it.
    ''' </summary>
    Private _Projecto As DAL.Projecto
    ''' <summary>
    ''' A nonzero value switches PreencheListaComTurmasCurso into its read-only branch; it stays 0
    ''' unless PopulateForm runs with EFormador False.
    ''' </summary>
    Private _Fk_Aluno As Integer
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Rebuilds the full project list with no document filter, then checks exactly the items whose
    ''' Key is in Lista; keys with no matching item are ignored, and an empty Lista leaves all
    ''' unchecked.
    ''' </summary>
    Public Sub PopulateFormParaCursosAindaNaoGravados(Lista As List(Of Integer))
        ' Warnings stay off while checks are set in code and are turned back on at the end, so the
        ' load itself does not mark the form as changed.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        PreencheListaComTurmasCurso(0)

        ' Each item is cleared first, so only Lista decides; e.g. keys 3,5,7,9 with Lista {5,9}
        ' ends with items 5 and 9 checked.
        For i As Integer = 0 To ListaTurmas.Items.Count - 1

            Dim item As DataRowView = ListaTurmas.Items(i)
            ListaTurmas.SetItemChecked(i, False)

            If Lista.Contains(CInt(item("Key"))) Then
                ListaTurmas.SetItemChecked(i, True)
            End If
        Next

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub
    Public Sub PopulateForm(ProjectoActivo As DAL.Projecto, Pk_Aluno As Integer, EFormador As Boolean, Pk_Documento As Integer, eFornecedor As Boolean)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _Projecto = ProjectoActivo

        ' EFormador takes precedence over eFornecedor; that path ignores Pk_Documento and leaves
        ' _Fk_Aluno unchanged.
        If EFormador = True Then
            PreencheListaComTurmasFormador(Pk_Aluno)
        Else
            _Fk_Aluno = Pk_Aluno
            If eFornecedor Then
                ' The document's Fk_Accao values become Lista for the public filler rather than
                ' going through the Pk_Documento branch.
                Dim docs As List(Of Integer) = (New DAL.DocumentoDaAccaoCollection).Where(DAL.DocumentoDaAccao.Columns.Fk_Documento, Pk_Documento).Load.Distinct(Of DAL.DocumentoDaAccao, Integer)(DAL.DocumentoDaAccao.Columns.Fk_Accao)
                PopulateFormParaCursosAindaNaoGravados(docs)
            Else
                PreencheListaComTurmasCurso(Pk_Documento)
            End If

        End If
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
    Private Sub PreencheListaComTurmasFormador(ByVal Fk_Formador As Integer)
        Dim turmasID As IEnumerable(Of Integer) = (New DAL.FormadorEmAccaoCollection).Where(DAL.FormadorEmAccao.Columns.Fk_Formador, Fk_Formador).Load.Distinct(Of DAL.FormadorEmAccao, Integer)(DAL.FormadorEmAccao.Columns.Fk_Accao)
        ' Keeps only the formador's Accao keys that belong to the session's active project.
        Dim turmas As DAL.AccaoCollection = DAL.DB.Select.From(DAL.Accao.Schema).Where(DAL.Accao.Columns.Pk_Accao).In(turmasID).And(DAL.Accao.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteAsCollection(Of DAL.AccaoCollection)
        ListaTurmas.Visible = True
        txtTapaLista.Visible = True
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        For Each item In turmas
            ' Display text is "DesignacaoTurma - Designacao", e.g. "T1 - A".
            dt.Rows.Add(item.Pk_Accao, item.DesignacaoTurma & " - " & item.Designacao)
        Next

        dt.AcceptChanges()

        ListaTurmas.DataSource = dt.DefaultView
        ListaTurmas.DisplayMember = "Value"
        ListaTurmas.ValueMember = "Key"

        ' Every formador item starts checked, so saving untouched publishes all listed keys.
        For i As Integer = 0 To ListaTurmas.Items.Count - 1
            ListaTurmas.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub PreencheListaComTurmasCurso(Pk_Documento As Integer)

        txtTapaLista.Visible = False
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()
        ' Base list is every Accao of the session's active project, whatever the document.
        Dim dtt As DataTable = DAL.DB.Select(DAL.Accao.Columns.Pk_Accao, DAL.Accao.Columns.DesignacaoTurma, DAL.Accao.Columns.Designacao).From(DAL.Accao.Schema).Where(DAL.Accao.Columns.Fk_Projecto).IsEqualTo(SessionData.ProjectoActivo.Pk_Projecto).ExecuteDataSet.Tables(0)
        For Each item As DataRow In dtt.Rows
            dt.Rows.Add(item(DAL.Accao.Columns.Pk_Accao), item(DAL.Accao.Columns.DesignacaoTurma) & " - " & item(DAL.Accao.Columns.Designacao))
        Next

        dt.AcceptChanges()
        ListaTurmas.DisplayMember = "Value"
        ListaTurmas.ValueMember = "Key"
        ListaTurmas.DataSource = dt.DefaultView

        For i As Integer = 0 To ListaTurmas.Items.Count - 1
            ListaTurmas.SetItemChecked(i, False)
        Next

        ' With an aluno, the list is replaced by _Projecto's Accao records shown as "Designacao
        ' (DesignacaoTurma)", and save, editing and select-all are hidden or disabled so the form
        ' only displays.
        If _Fk_Aluno <> 0 Then

            txtTapaLista.Visible = True

            Dim turmes As DAL.AccaoCollection = New DAL.AccoesServices().GetTurmasDoProjecto(_Projecto.Pk_Projecto)
            Dim ligacao As DAL.FormandoEmAccao = New DAL.DocumentosFormandoServices().GetLigacaoAlunoProjecto(_Fk_Aluno, _Projecto.Pk_Projecto)

            Dim turma As DAL.Accao = New DAL.AccoesServices().GetTurma(ligacao.Fk_Accao)
            CmdGravar.Visible = False
            ListaTurmas.Enabled = False
            ckbSelecionaTodas.Visible = False


            Dim dtTurmasFormando As New DataTable


            dtTurmasFormando.Columns.Add("Key", GetType(Integer))
            dtTurmasFormando.Columns.Add("Value", GetType(String))
            dtTurmasFormando.AcceptChanges()

            For Each item As DAL.Accao In turmes

                dtTurmasFormando.Rows.Add(item.Pk_Accao, item.Designacao & " (" & item.DesignacaoTurma & ")")
                dtTurmasFormando.AcceptChanges()
            Next

            ListaTurmas.DataSource = dtTurmasFormando.DefaultView

            ListaTurmas.DisplayMember = "Value"
            ListaTurmas.ValueMember = "Key"

            For i As Integer = 0 To ListaTurmas.Items.Count - 1
                ' Rows(i) matches Items(i) because the DefaultView is neither sorted nor filtered;
                ' e.g. if the aluno's Accao is 7, only the row with Key 7 is checked.
                ListaTurmas.SetItemChecked(i, dtTurmasFormando.Rows(i)("Key") = turma.Pk_Accao)
            Next

        Else
            ' Pk_Documento 0 means no saved links, so every item stays unchecked.
            If Pk_Documento <> 0 Then
                Dim val = (New DAL.DocumentoDaAccaoCollection).Where(DAL.DocumentoDaAccao.Columns.Fk_Documento, Pk_Documento).Load.ToList
                Dim dv As DataRowView


                For i As Integer = 0 To ListaTurmas.Items.Count - 1
                    If Not ListaTurmas.GetItemChecked(i) Then
                        dv = ListaTurmas.Items(i)

                        ' Checks an item when any DocumentoDaAccao row of the document has its Key
                        ' as Fk_Accao.
                        If val.Find(Function(x As DAL.DocumentoDaAccao) x.Fk_Accao = dv("Key")) IsNot Nothing Then
                            ListaTurmas.SetItemChecked(i, True)

                        End If
                    End If

                Next

            End If
        End If
    End Sub


    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click


        ' Collects checked keys in list order; an empty list is still published.
        Dim ListaTurmasSeleccionadas As New List(Of Integer)
        For i As Integer = 0 To ListaTurmas.Items.Count - 1
            If ListaTurmas.GetItemChecked(i) Then
                Dim item As DataRowView = ListaTurmas.Items(i)
                ListaTurmasSeleccionadas.Add(item("Key"))
            End If
        Next

        WeakReferenceBus.Instance().Publish(Of Message.CursosAdicionadosAoDocumento)(New Message.CursosAdicionadosAoDocumento(Me.SessionId, ListaTurmasSeleccionadas))

        ' The form closes and disposes after publishing, so it is not reused.
        Me.Close()
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Unticking clears every check, including ones made by hand.
    ''' </summary>
    Private Sub ckbSelecionaTodas_CheckedChanged(sender As Object, e As EventArgs) Handles ckbSelecionaTodas.CheckedChanged
        If ckbSelecionaTodas.Checked Then
            SeleccionaTodas()
        Else
            DesseleccionaTodas()
        End If
    End Sub

    Private Sub SeleccionaTodas()
        For i As Integer = 0 To ListaTurmas.Items.Count - 1
            ListaTurmas.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub DesseleccionaTodas()
        For i As Integer = 0 To ListaTurmas.Items.Count - 1
            ListaTurmas.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub J_AdicionaCursosDocumentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        ' The save button is the control the dirty warning acts on, and the whole form is the
        ' control watched for changes.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub
End Class
