' A pop-up form for creating documents per class: the user picks a cost heading (rubrica), a month
' and a class (turma), and the form hosts a child editor that works on that class's students.
' PopulateForm must run first, because it stores the save callback and the active project and
' fills the three combos. Choosing a heading replaces the child editor in PAControls and records
' the active document kind. Choosing a class passes the heading, the month range, the class and
' the checkbox states to that editor's PopulateForm. When the editor saves, it calls
' MyPopUpSaveAction, which closes this form and forwards the list to the caller.
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Web.Extensions.UI
Imports MilaLia.Core.Web.Style
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL

Public Class J_CriaDocumentoTurma

    Private myProjecto As Projecto
    Private myTipoDocumentoActivo As TipoDocumento
    ''' <summary>
    ''' The selected heading key, or 18 while ckbRubrica5 is checked, enabled and visible. This
    ''' value, not the combo's value, is what the editors receive.
    ''' </summary>
    Private myFkRubrica As Integer
    Private myFkTurma As Integer
    ''' <summary>
    ''' First and last day of the month chosen in cmbMeses, set only by
    ''' cmbMeses_SelectedValueChanged. They keep the default Date value until a month is picked.
    ''' </summary>
    Private myDataInicio As Date
    Private myDataFim As Date
    ''' <summary>
    ''' Only the editor for the current heading is built on each heading change, so the others may
    ''' be Nothing or already disposed. Every dispatch switches on myTipoDocumentoActivo to reach
    ''' the right one.
    ''' </summary>
    Private cAlimentacao As J_CriaDocumentoTurmaAlimentacao
    Private cAlojamento As J_CriaDocumentoTurmaAlojamento
    Private cBolsa As J_CriaDocumentoTurmaBolsa
    Private cMaterial As J_CriaDocumentoTurmaMaterial
    Private cOutros As J_CriaDocumentoTurmaOutros
    Private cTransportes As J_CriaDocumentoTurmaTransportes
    Private cTransportesEspecie As J_CriaDocumentoTurmaTransportesEspecie
    ''' <summary>
    ''' Starts from the project's TransporteEspecie flag and is overwritten by ckbEspecie for
    ''' headings 6 and 27. It decides which of the two transport editors is built and addressed.
    ''' </summary>
    Private tipoTransporteEmEspecieActivo As Boolean
    ''' <summary>
    ''' Kept after the combo is filled so the "&lt;Todas&gt;" choice can be expanded into every
    ''' class key in PreencheAlunosTurma.
    ''' </summary>
    Private ListaTurmas As AccaoCollection
    Private mySaveAction As Action(Of List(Of Integer))

    ''' <summary>
    ''' myProjecto must be set before the combos are filled, because both fill methods read its
    ''' Pk_Projecto. The class combo is filled here with no heading selected, so it never gets the
    ''' "&lt;Todas&gt;" row at this point.
    ''' </summary>
    Public Sub PopulateForm(ByVal savedAction As Action(Of List(Of Integer)))

        Call Styler.ForceApply(Me)
        mySaveAction = savedAction
        myProjecto = SessionData.ProjectoActivo
        ckbRubrica5.Enabled = False
        tipoTransporteEmEspecieActivo = myProjecto.TransporteEspecie
        Call PreencheComboRubricas()
        Call PreencheComboTurmas()
        PreencheMeses()

    End Sub

    ''' <summary>
    ''' The form is closed and disposed before the callback is invoked, so the caller's code runs
    ''' after this form's controls are gone.
    ''' </summary>
    Private Sub MyPopUpSaveAction(ByVal idsDoc As List(Of Integer))

        Me.Close()
        Me.Dispose()
        Me.mySaveAction.Invoke(idsDoc)

    End Sub

    Private Sub PreencheMeses()

        ' Binding the source and resetting SelectedIndex would otherwise run the date calculation
        ' with no month chosen. The integer column supplies the month number that the handler
        ' reads from SelectedValue.
        RemoveHandler cmbMeses.SelectedValueChanged, AddressOf cmbMeses_SelectedValueChanged
        Dim dt As New DataTable

        dt.Columns.Add("MesesInteiro", GetType(Integer))
        dt.Columns.Add("MesesTexto", GetType(String))
        dt.AcceptChanges()

        dt.Rows.Add(1, "Janeiro")
        dt.Rows.Add(2, "Fevereiro")
        dt.Rows.Add(3, "Março")
        dt.Rows.Add(4, "Abril")
        dt.Rows.Add(5, "Maio")
        dt.Rows.Add(6, "Junho")
        dt.Rows.Add(7, "Julho")
        dt.Rows.Add(8, "Agosto")
        dt.Rows.Add(9, "Setembro")
        dt.Rows.Add(10, "Outubro")
        dt.Rows.Add(11, "Novembro")
        dt.Rows.Add(12, "Dezembro")
        dt.AcceptChanges()

        cmbMeses.DataSource = dt.DefaultView
        cmbMeses.DisplayMember = "MesesTexto"
        cmbMeses.ValueMember = "MesesInteiro"
        cmbMeses.SelectedIndex = -1

        AddHandler cmbMeses.SelectedValueChanged, AddressOf cmbMeses_SelectedValueChanged

    End Sub

    Private Sub PreencheComboRubricas()

        ' Unhooking the handler keeps the binding and the reset to -1 from building an editor.
        ' Because the same delegate is wired by Handles, it is re-added at the end so it fires
        ' only once per user change.
        RemoveHandler cmbRubrica.SelectedValueChanged, AddressOf cmbRubrica_SelectedValueChanged
        ' rubricas de documento aluno, consoante existam para o projecto
        Dim lstRubricasDoc As RubricaEstruturaCustosCollection = (New DocumentosFormandoServices).GetRubricasDocumentosAlunos(myProjecto.Pk_Projecto)
        ' vamos obter lista de rubricas do projecto para validar as opções do combo!
        Dim lstRubProj As RubricaEstruturaCustosCollection = (New DocumentosServices).GetRubricasDoProjecto(myProjecto.Pk_Projecto)
        ' Project heading keys are used only as a filter. Add throws if the project list repeats a
        ' key.
        Dim DictRubProjecto As New Dictionary(Of Integer, String)
        For Each Rub In lstRubProj
            DictRubProjecto.Add(Rub.Pk_RubricaEstruturaCustos, Rub.Rubrica & " - " & Rub.Designacao)
        Next

        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' só mostramos rubricas de documentos aluno que existam no projecto
        For Each Rub In lstRubricasDoc
            ' A student-document heading is offered only if the project also has it.
            If DictRubProjecto.ContainsKey(Rub.Pk_RubricaEstruturaCustos) Then
                dt.Rows.Add(Rub.Pk_RubricaEstruturaCustos, Rub.Rubrica & " - " & Rub.Designacao)
                dt.AcceptChanges()
            End If
        Next

        cmbRubrica.DisplayMember = "Value"
        cmbRubrica.ValueMember = "Key"
        cmbRubrica.DataSource = dt
        cmbRubrica.SelectedIndex = -1
        AddHandler cmbRubrica.SelectedValueChanged, AddressOf cmbRubrica_SelectedValueChanged
    End Sub

    Private Sub PreencheComboTurmas()

        ' Rebuilt on every heading change, because the extra "<Todas>" row depends on the current
        ' heading and on ckbEspecie.
        RemoveHandler cmbTurma.SelectedValueChanged, AddressOf cmbTurma_SelectedValueChanged
        ' turmas todas do projecto!
        ListaTurmas = (New AccoesServices).GetTurmasDoProjecto(myProjecto.Pk_Projecto)

        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' The sentinel key -112 is offered only for heading 6 with in-kind checked; heading 27
        ' never gets it. PreencheAlunosTurma turns -112 into the keys of every project class.
        If cmbRubrica.SelectedValue = 6 And ckbEspecie.Checked Then
            dt.Rows.Add(-112, "<Todas>")
        End If

        For Each turma In ListaTurmas
            dt.Rows.Add(turma.Pk_Accao, turma.DesignacaoTurma)
            dt.AcceptChanges()
        Next

        Dim dv As DataView = UtilService.SortDataTable(dt, "Value", True)

        cmbTurma.DisplayMember = "Value"
        cmbTurma.ValueMember = "Key"
        cmbTurma.DataSource = dv
        ' With no class selected, the user has to pick one before any editor is filled.
        cmbTurma.SelectedIndex = -1
        cmbTurma.TrySetAutoDropDownWidthAccurate(0)

        AddHandler cmbTurma.SelectedValueChanged, AddressOf cmbTurma_SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Setting Checked raises ckbEspecie_CheckedChanged whenever the state actually changes.
    ''' Callers must therefore create the matching editor before calling this.
    ''' </summary>
    Private Sub MostraEscondeEspecie(ByVal Mostra As Boolean)

        ckbEspecie.Enabled = Mostra
        ckbEspecie.Checked = Mostra

    End Sub

    ''' <summary>
    ''' The children are disposed rather than hidden, so the previous editor cannot be reused after
    ''' a heading change.
    ''' </summary>
    Private Sub HideControls(ByVal container As Gizmox.WebGUI.Forms.Control)

        For Each contA As Gizmox.WebGUI.Forms.Control In container.Controls
            contA.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' The panel holds at most one editor: it is cleared before the new one is added.
    ''' </summary>
    Private Sub AddControl(ByVal container As Gizmox.WebGUI.Forms.Control)

        container.Visible = True
        PAControls.Controls.Clear()
        PAControls.Controls.Add(container)

    End Sub

    ''' <summary>
    ''' The project's start and end months choose the year of the selected month. Example: a project
    ''' from month 9 of year Y to month 6 of year Y+1. Picking 3 (below 9) gives Y+1, picking 10
    ''' gives Y, and picking 6 matches the end month and gives Y+1. The end-month test runs last, so
    ''' it wins when both months are equal. Only the start and end years can ever be produced.
    ''' </summary>
    Private Sub cmbMeses_SelectedValueChanged(sender As Object, e As EventArgs)

        ' qual o mes anterior e proximo ao mes da data fim do projecto? daí cogitando calculos para as datas
        ' ok id do projecto e dai as datas DO PROJECTO!
        Dim MesInicioProj As Integer = SessionData.ProjectoActivo.DataInicio.Month
        Dim MesFimProj As Integer = SessionData.ProjectoActivo.DataFim.Month
        ' nao numero de dias, mas o numero de dias DESTE MES, pois as datas podem ser dias x e y do mesmo mes!
        Dim nDiasUltimoMes As Integer = 0
        Dim nAno As Integer = 0
        Dim NumDiasMes As Integer = 0

        ' O focus já estará dentro do intervalo, à partida havera um mes menor q o fim e um maior q o inicio
        ' se este consdieração topar algo diferente, deu asneira
        If cmbMeses.SelectedValue < MesInicioProj Then
            ' se menor, quer dizer que cai no ano posterior, então é o ano de fim do projecto que nos interessar!
            nAno = SessionData.ProjectoActivo.DataFim.Year
        Else
            ' maior, quer dizer que ainda não saiu do ano inicial...
            nAno = SessionData.ProjectoActivo.DataInicio.Year
        End If
        ' Este nem fica no primeiro MAS fica aqui para apanharmos totdos deste mes
        If cmbMeses.SelectedValue = MesInicioProj Then
            ' se sim, quer dizer que cai no ano INICIAL, então preenchemos com o ano da data inicial do projecto
            nAno = SessionData.ProjectoActivo.DataInicio.Year
        End If

        ' depois este cai aqui para apanhar últimos do mes final que não o ultimo ano
        If cmbMeses.SelectedValue = MesFimProj Then
            ' tbm sim, pois o mes fim há-de ser menor que o ano do fim necessóriamente!
            nAno = SessionData.ProjectoActivo.DataFim.Year
        End If
        ' Example: month 2 in a leap year gives 29, so the range runs from day 1 to day 29.
        NumDiasMes = DateTime.DaysInMonth(nAno, cmbMeses.SelectedValue)
        myDataInicio = New Date(nAno, cmbMeses.SelectedValue, 1)
        myDataFim = New Date(nAno, cmbMeses.SelectedValue, NumDiasMes)

    End Sub

    Private Sub PreencheAlunosTurma()

        ' The month range, class and checkbox values are read at this moment, so a month chosen
        ' after the class is not seen until the class is picked again.
        Select Case myTipoDocumentoActivo
            Case TipoDocumento.Alimentacao
                cAlimentacao.PopulateForm(myFkRubrica, myDataInicio, myDataFim, myFkTurma, ckbEspecie.Checked, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)
            Case TipoDocumento.Bolsa
                cBolsa.PopulateForm(myFkRubrica, myDataInicio, myDataFim, myFkTurma, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)
            Case TipoDocumento.Material
                cMaterial.PopulateForm(myFkRubrica, myDataInicio, myDataFim, myFkTurma, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)
            Case TipoDocumento.OutrosEncargos
                cOutros.PopulateForm(myFkRubrica, myDataInicio, myDataFim, myFkTurma, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)
            Case TipoDocumento.Alojamento
                cAlojamento.PopulateForm(myFkRubrica, myDataInicio, myDataFim, myFkTurma, ckbEspecie.Checked, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)
            Case TipoDocumento.Transportes
                If tipoTransporteEmEspecieActivo Then
                    Dim lstTurmas As New List(Of Integer)
                    ' The in-kind transport editor takes a list of classes: "<Todas>" becomes
                    ' every project class, and any other choice becomes a single-item list.
                    If cmbTurma.SelectedValue = -112 Then
                        For Each turma In ListaTurmas
                            lstTurmas.Add(turma.Pk_Accao)
                        Next
                    Else
                        lstTurmas.Add(cmbTurma.SelectedValue)
                    End If

                    cTransportesEspecie.PopulateForm(myFkRubrica, myDataInicio, myDataFim, lstTurmas, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)
                Else
                    cTransportes.PopulateForm(myFkRubrica, myDataInicio, myDataFim, myFkTurma, AddressOf MyPopUpSaveAction, ckbNaoFinanciados.Checked)

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Every heading change disposes the current editor, builds a fresh one for the heading pair
    ''' and clears the class, so no data carries over between headings.
    ''' </summary>
    Private Sub cmbRubrica_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRubrica.SelectedValueChanged

        Call HideControls(PAControls)
        cmbTurma.SelectedIndex = -1
        myFkRubrica = cmbRubrica.SelectedValue
        ' ckbRubrica5 can only be used once a positive heading key is selected. It is hidden for
        ' keys 24 to 28 and for 8.
        ckbRubrica5.Enabled = myFkRubrica > 0
        ' 4.3 rubrica 5 tb n financiadas!
        ckbRubrica5.Visible = Not myFkRubrica.IsIn(24, 25, 26, 27, 28, 8)

        Select Case myFkRubrica
            ' Each case pairs two heading keys that share one editor type.
            Case 1, 24
                ckbEspecie.Enabled = False
                cMaterial = New J_CriaDocumentoTurmaMaterial With
                {.Dock = DockStyle.Fill}
                myTipoDocumentoActivo = TipoDocumento.Material
                Call MostraEscondeEspecie(False)
                Call AddControl(cMaterial)

            Case 2, 25
                ckbEspecie.Enabled = False
                cBolsa = New J_CriaDocumentoTurmaBolsa With
                {.Dock = DockStyle.Fill}
                myTipoDocumentoActivo = TipoDocumento.Bolsa
                Call MostraEscondeEspecie(False)
                Call AddControl(cBolsa)

            Case 5, 26
                ckbEspecie.Enabled = True
                cAlimentacao = New J_CriaDocumentoTurmaAlimentacao With
                {.Dock = DockStyle.Fill}
                myTipoDocumentoActivo = TipoDocumento.Alimentacao
                ' cAlimentacao is assigned before the checkbox is set, because a change in its
                ' Checked state calls cAlimentacao.EspecieChanged.
                Call MostraEscondeEspecie(myProjecto.AlimentacaoEspecie)
                Call AddControl(cAlimentacao)

            Case 6, 27

                ' For transport, the checkbox mirrors the current mode. Toggling it reruns this
                ' handler through ckbEspecie_CheckedChanged, and the second pass stops because the
                ' state no longer changes.
                Call MostraEscondeEspecie(tipoTransporteEmEspecieActivo)
                ckbEspecie.Enabled = True
                If tipoTransporteEmEspecieActivo Then
                    cTransportesEspecie = New J_CriaDocumentoTurmaTransportesEspecie With
                    {.Dock = DockStyle.Fill}
                    myTipoDocumentoActivo = TipoDocumento.Transportes
                    Call AddControl(cTransportesEspecie)
                Else
                    cTransportes = New J_CriaDocumentoTurmaTransportes With
                    {.Dock = DockStyle.Fill}
                    myTipoDocumentoActivo = TipoDocumento.Transportes
                    Call AddControl(cTransportes)
                End If

            Case 7, 28
                ckbEspecie.Enabled = True
                cAlojamento = New J_CriaDocumentoTurmaAlojamento With
                {.Dock = DockStyle.Fill}
                myTipoDocumentoActivo = TipoDocumento.Alojamento
                Call MostraEscondeEspecie(myProjecto.AlojamentoEspecie)
                Call AddControl(cAlojamento)

            Case 8
                ckbEspecie.Enabled = False
                cOutros = New J_CriaDocumentoTurmaOutros With
                {.Dock = DockStyle.Fill}
                myTipoDocumentoActivo = TipoDocumento.OutrosEncargos
                Call MostraEscondeEspecie(False)
                Call AddControl(cOutros)

        End Select

        ' The override to 18 is applied after the editor is built; the editor receives it only
        ' when a class is chosen.
        If ckbRubrica5.Checked AndAlso ckbRubrica5.Enabled AndAlso ckbRubrica5.Visible Then
            myFkRubrica = 18
        End If
        ' Rebuilt last so the "<Todas>" row reflects the heading and the checkbox state just set.
        Call PreencheComboTurmas()

    End Sub

    Private Sub cmbTurma_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTurma.SelectedValueChanged
        If cmbTurma.SkipSelectedValueChanged(Of Integer)() Then Exit Sub

        ' A class cannot be processed without a heading: the selection is undone and nothing else
        ' runs.
        If cmbRubrica.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar uma rubrica!")
            cmbTurma.SelectedItem = Nothing
            Exit Sub
        End If
        myFkTurma = cmbTurma.SelectedValue
        Call PreencheAlunosTurma()

    End Sub

    ''' <summary>
    ''' For food and lodging, the new state is only forwarded to the existing editor. For transport,
    ''' it switches the mode and reruns the heading handler, which replaces the editor and clears
    ''' the class.
    ''' </summary>
    Private Sub ckbEspecie_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbEspecie.CheckedChanged

        Select Case cmbRubrica.SelectedValue
            Case 5, 26
                cAlimentacao.EspecieChanged(ckbEspecie.Checked)
            Case 7, 28
                cAlojamento.EspecieChanged(ckbEspecie.Checked)

            Case 6, 27
                tipoTransporteEmEspecieActivo = ckbEspecie.Checked
                Call cmbRubrica_SelectedValueChanged(cmbRubrica, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Checking replaces the heading with 18, and unchecking restores the combo's key. The value is
    ''' pushed into the active editor without reloading it.
    ''' </summary>
    Private Sub ckbRubrica5_CheckedChanged(sender As Object, e As EventArgs) Handles ckbRubrica5.CheckedChanged

        If ckbRubrica5.Checked Then
            myFkRubrica = 18
        Else
            myFkRubrica = cmbRubrica.SelectedValue
        End If

        Select Case myTipoDocumentoActivo
            Case TipoDocumento.Alimentacao
                cAlimentacao.SetRubrica(myFkRubrica)
            Case TipoDocumento.Bolsa
                cBolsa.SetRubrica(myFkRubrica)
            Case TipoDocumento.Material
                cMaterial.SetRubrica(myFkRubrica)
            Case TipoDocumento.OutrosEncargos
                cOutros.SetRubrica(myFkRubrica)
            Case TipoDocumento.Alojamento
                cAlojamento.SetRubrica(myFkRubrica)
            Case TipoDocumento.Transportes
                If tipoTransporteEmEspecieActivo Then
                    cTransportesEspecie.SetRubrica(myFkRubrica)
                Else
                    cTransportes.SetRubrica(myFkRubrica)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The active editor reloads its students with the new flag, using the class and range it
    ''' already holds.
    ''' </summary>
    Private Sub ckbNaoFinanciados_CheckedChanged(sender As Object, e As EventArgs) Handles ckbNaoFinanciados.CheckedChanged

        Select Case myTipoDocumentoActivo
            Case TipoDocumento.Alimentacao
                cAlimentacao.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
            Case TipoDocumento.Bolsa
                cBolsa.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
            Case TipoDocumento.Material
                cMaterial.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
            Case TipoDocumento.OutrosEncargos
                cOutros.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
            Case TipoDocumento.Alojamento
                cAlojamento.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
            Case TipoDocumento.Transportes
                If tipoTransporteEmEspecieActivo Then
                    cTransportesEspecie.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
                Else
                    cTransportes.PreencheAlunosTurma(ckbNaoFinanciados.Checked)
                End If
        End Select

    End Sub

End Class
