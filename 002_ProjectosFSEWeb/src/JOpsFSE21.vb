' Shows a dialog that collects report options for the active project: an optional month, a cost
' heading, a class, two flags and a free-text note. Populate must be called first, because it
' stores the callback and fills the combos from project services. The print button then closes and
' disposes the form and passes the current selections to that stored callback.
Imports MilaLia.Core.Web
Imports MilaLia.Core
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Ext
Imports Gizmox.WebGUI.Forms
Public Class JOpsFSE21
    Inherits FormBase

    ''' <summary>
    ''' Receives, in order, the heading key, class key, month number, the escalão flag, the idade
    ''' flag and the note text.
    ''' </summary>
    Private _optionsPicked As Action(Of Integer, Integer, Integer, Boolean, Boolean, String)

    ''' <summary>
    ''' Key of the "Todas" row appended after the real headings, so callers can detect the
    ''' all-headings choice; being Shared, a change applies to every instance.
    ''' </summary>
    Public Shared _RubricaTodas As Integer = 777

    Public Sub Populate(ByVal showMonth As Boolean, ByVal optionsPicked As Action(Of Integer, Integer, Integer, Boolean, Boolean, String))

        _optionsPicked = optionsPicked

        ' When the month panel stays hidden, cmbMes is never filled, and its empty selection later
        ' converts to month 0.
        tblMes.Visible = False
        If showMonth Then

            tblMes.Visible = True
            PreencheMeses()

        End If

        PreencheComboRubricas()
        PreencheComboTurmas()
    End Sub

    Private Sub PreencheMeses()

        Dim dtSource = New DataTable()
        dtSource.SetStructure()

        dtSource.Rows.Add(1, "Janeiro")
        dtSource.Rows.Add(2, "Fevereiro")
        dtSource.Rows.Add(3, "Março")
        dtSource.Rows.Add(4, "Abril")
        dtSource.Rows.Add(5, "Maio")
        dtSource.Rows.Add(6, "Junho")
        dtSource.Rows.Add(7, "Julho")
        dtSource.Rows.Add(8, "Agosto")
        dtSource.Rows.Add(9, "Setembro")
        dtSource.Rows.Add(10, "Outubro")
        dtSource.Rows.Add(11, "Novembro")
        dtSource.Rows.Add(12, "Dezembro")
        dtSource.AcceptChanges()

        cmbMes.SetDataSource(dtSource, "Key", "Value")
    End Sub

    Private Sub PreencheComboRubricas()

        Dim currProject = SessionData.ProjectoActivo
        Dim services = New DocumentosFormandoServices()

        Dim rubricas = services.GetRubricasDocumentosAlunos(currProject.Pk_Projecto)

        Dim dics = New DocumentosServices()

        Dim rubricasProj = dics.GetRubricasDoProjecto(currProject.Pk_Projecto)
        Dim dicRubricasProjecto = New Dictionary(Of Integer, String)()

        ' Lookup of the project's own headings, used only as a filter below; Dictionary.Add throws
        ' if a key repeats.
        For Each r As RubricaEstruturaCustos In rubricasProj
            dicRubricasProjecto.Add(r.Pk_RubricaEstruturaCustos, r.Rubrica & " - " & r.Designacao)
        Next

        Dim dt = New DataTable()
        dt.SetStructure()

        For Each r As RubricaEstruturaCustos In rubricas

            ' Keeps a student-document heading only if the project also has it, e.g. project keys
            ' {3,5} and document keys {5,8} yield just 5.
            If dicRubricasProjecto.ContainsKey(r.Pk_RubricaEstruturaCustos) Then
                dt.Rows.Add(r.Pk_RubricaEstruturaCustos, r.Rubrica & " - " & r.Designacao)
                dt.AcceptChanges()
            End If
        Next

        dt.Rows.Add(_RubricaTodas, "Todas")

        cmbSubRubrica.SetDataSource(dt, "Key", "Value")

    End Sub

    Private Sub PreencheComboTurmas()

        Dim serv = New AccoesServices()
        Dim turmas = serv.GetTurmasDoProjecto(SessionData.ProjectoActivo.Pk_Projecto)
        Dim dt = New DataTable()

        dt.SetStructure()

        For Each t As Accao In turmas

            dt.Rows.Add(t.Pk_Accao, t.DesignacaoTurma)
            dt.AcceptChanges()
        Next

        ' The class list is shown sorted by its Value column.
        Dim dv = UtilService.SortDataTable(dt, "Value", True)

        cmbTurma.DisplayMember = "Value"
        cmbTurma.ValueMember = "Key"
        cmbTurma.DataSource = dv
        ' With no initial selection, the class key reaches the callback as 0 unless the user picks
        ' one.
        cmbTurma.SelectedIndex = -1

        cmbTurma.TrySetAutoDropDownWidthAccurate(0)
    End Sub

    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Me.Close()
        Me.Dispose()

        ' CType turns a Nothing SelectedValue into 0, so unselected combos pass 0 rather than
        ' failing.
        _optionsPicked.Invoke(CType(cmbSubRubrica.SelectedValue, Integer), CType(cmbTurma.SelectedValue, Integer),
                              CType(cmbMes.SelectedValue, Integer), ckbEscalao.Checked,
                              ckbIdade.Checked, txtObs.Text)
    End Sub
End Class
