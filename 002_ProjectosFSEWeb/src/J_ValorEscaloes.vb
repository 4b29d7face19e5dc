' Lets the user edit a price for each tier of the active project and save it. PopulateForm fills
' the grid from saved tier prices, tagging each row with its entity, or, if none exist, from the
' tiers found among the project's trainees. The primeiraVezNoControlo flag tells the save handler
' whether to build new entities or update the tagged ones. Dirty warnings are off while the grid
' loads, so filling it does not count as a user change.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL

Public Class J_ValorEscaloes

    Dim sEscaloes As EscaloesSerivice = New EscaloesSerivice
    ''' <summary>
    ''' True when the grid was filled from trainee tiers, so rows have no Tag and saving must create
    ''' new entities.
    ''' </summary>
    Private primeiraVezNoControlo As Boolean
    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm()

        If SessionData.ProjectoActivo Is Nothing Then Exit Sub

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Dim pFK_Projecto As Integer = SessionData.ProjectoActivo.Pk_Projecto
        Dim eList As TabelaEscalaoPrecoCollection = sEscaloes.GetTabelaEscaloes(pFK_Projecto)

        Me.DGEscaloes.Clear()

        If eList.Count = 0 Then
            Dim cTable As DataTable = sEscaloes.GetEscaloesFormandos(pFK_Projecto)

            primeiraVezNoControlo = True

            For Each r In cTable.Rows
                ' Only the tier cell is filled, and the price stays empty until the user enters
                ' one.
                DGEscaloes.Rows.Add(r(FormandoEmAccao.Columns.EscalaoASE))
            Next


        Else

            primeiraVezNoControlo = False

            For Each tepEntity As TabelaEscalaoPreco In eList
                DGEscaloes.Rows.Add(tepEntity.Escalao, tepEntity.Valor)
                ' The Tag keeps the loaded entity so saving updates it in place instead of adding
                ' another.
                DGEscaloes.LastRow().Tag = tepEntity
            Next
        End If

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub J_ValorEscaloes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim eList As TabelaEscalaoPrecoCollection = New TabelaEscalaoPrecoCollection

        For Each drow As DataGridViewRow In DGEscaloes.Rows
            If primeiraVezNoControlo Then
                Dim eParaInserir As TabelaEscalaoPreco = New TabelaEscalaoPreco
                eParaInserir.Valor = Utils.CDouble(CStr(drow.Cells(dgtValor.Name).Value))
                eParaInserir.Escalao = CStr(drow.Cells(dgtEscalao.Name).Value)
                eParaInserir.FK_Projecto = SessionData.ProjectoActivo.Pk_Projecto
                eList.Add(eParaInserir)
            Else
                Dim eEscaloes As TabelaEscalaoPreco = drow.Tag
                Dim newValor As Double = Utils.CDouble(CStr(drow.Cells(dgtValor.Name).Value))
                eEscaloes.Valor = newValor
                eList.Add(eEscaloes)
            End If
        Next

        sEscaloes.SaveTabelaEscaloes(eList)

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub DGEscaloes_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGEscaloes.CellEndEdit

        If DGEscaloes.CurrentRow Is Nothing Then Exit Sub

        dirtyWarning.SetWarningsToEnableTo(True)

        ' A non-numeric entry is cleared and warnings are switched off again, so a rejected edit
        ' does not mark the form as changed.
        If Not IsNumeric(DGEscaloes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            DGEscaloes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            MyMsg.W("Valor inválido.")
            dirtyWarning.SetWarningsToEnableTo(False)
        End If

    End Sub

End Class
