' Deletes trainer documents, either the selected one or all for a project, year and month,
' depending on which radio button is checked. PopulateForm must run first because it creates the
' service and stores the filter values; each branch raises ApagarUm (True for one, False for all),
' then closes and disposes the form.
Imports MilaLia.Core.Web

Public Class JApagarDocFormador


  Private _Selecionado As Dto.DocumentoFormadorEventualView

  Private _Ano As Integer
  Private _Fk_Mes As Integer
  Private _Fk_Projecto As Integer

  Dim servico As DAL.DocumentosFormadorEventualService

  Public Event ApagarUm(SoUM As Boolean)

  Public Sub PopulateForm(Ano As Integer, Fk_Mes As Integer, Fk_Projecto As Integer, Selecionado As Dto.DocumentoFormadorEventualView)
    Style.Styler.ForceApply(Me)

    servico = New DAL.DocumentosFormadorEventualService

    _Ano = Ano
    _Fk_Mes = Fk_Mes
    _Fk_Projecto = Fk_Projecto

    _Selecionado = Selecionado
  End Sub

  Private Sub rbtSoSelecionado_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSoSelecionado.CheckedChanged
    If rbtSoSelecionado.Checked Then
      ' With no selection nothing is deleted, and the warning's callback closes the form instead.
      If _Selecionado Is Nothing Then
        MyMsg.W("Não selecionou um documento!", AddressOf Fechate)

      Else
        servico.DeleteDocumento(_Selecionado.IdDocumento)

        RaiseEvent ApagarUm(True)
        Me.Close()
        Me.Dispose()
      End If

    End If
  End Sub

  Private Sub Fechate()
    Me.Close()
    Me.Dispose()
  End Sub

  Private Sub rbtApagaTodos_CheckedChanged(sender As Object, e As EventArgs) Handles rbtApagaTodos.CheckedChanged
    If rbtApagaTodos.Checked Then

      ' Uses the project, year and month stored by PopulateForm, ignoring the selection.
      servico.DeleteTodosDocumentos(_Fk_Projecto, _Ano, _Fk_Mes)

      RaiseEvent ApagarUm(False)

      Me.Close()
      Me.Dispose()

    End If
  End Sub

End Class
