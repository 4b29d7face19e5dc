' Edits the export settings, where each of six fields appears as a checkbox holding its Substituir
' flag and a text box holding its Valor. Populate copies the stored configuration list into these
' control pairs. The save handler reads the list again, updates or adds one entry per field from
' the controls, and passes the whole list to ConfigExportacoesService.Save. Both methods match
' entries by their Campo value, so the six control pairs must stay in step with those six Campos
' members.
Imports Gizmox.WebGUI.Forms

Public Class MenuConfigExportacoes

  Public Sub Populate()
    MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    
    ' Entries whose Campo matches none of the six cases are skipped. A field with no entry leaves
    ' its checkbox and text box unchanged, so an empty list leaves the form as it was.
    Dim configs As List(Of DAL.ConfigExportacoesService.Config) = DAL.ConfigExportacoesService.GetConfigs()
    For Each c In configs
      Select Case c.Campo
        Case DAL.ConfigExportacoesService.Campos.Agregado
          ckbAgregado.Checked = c.Substituir
          txtAgregado.Text = c.Valor
        Case DAL.ConfigExportacoesService.Campos.Desempregada
          ckbDesempregadas.Checked = c.Substituir
          txtDesempregadas.Text = c.Valor
        Case DAL.ConfigExportacoesService.Campos.Dependente
          ckbDependentes.Checked = c.Substituir
          txtDependentes.Text = c.Valor
        Case DAL.ConfigExportacoesService.Campos.DataFimCicloEducativo
          ckbDataFim.Checked = c.Substituir
          txtFim.Text = c.Valor
        Case DAL.ConfigExportacoesService.Campos.DataInicioCicloEducativo
          ckbDataInicio.Checked = c.Substituir
          txtInicio.Text = c.Valor
        Case DAL.ConfigExportacoesService.Campos.PessoasInativasAgregado
          ckbPessoasInativas.Checked = c.Substituir
          txtPessoasInativas.Text = c.Valor
      End Select
    Next
  End Sub

  Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
    ' The list is fetched again rather than kept from Populate, so entries for any other Campos
    ' values come back from the service and are saved untouched alongside the six edited ones.
    Dim configs As List(Of DAL.ConfigExportacoesService.Config) = DAL.ConfigExportacoesService.GetConfigs()

    ' The same find-or-create pattern repeats for each field. FirstOrDefault returns the first
    ' entry with this Campo, or Nothing if there is none, and on Nothing a new Config is appended
    ' so the field is still saved. If the list held duplicates, only the first would be updated.
    ' Campo is assigned afterwards because a newly created Config has not had it set yet.
    Dim gravarAgregado As DAL.ConfigExportacoesService.Config = configs.FirstOrDefault(Function(x) x.Campo = DAL.ConfigExportacoesService.Campos.Agregado)
    If gravarAgregado Is Nothing Then
      gravarAgregado = New DAL.ConfigExportacoesService.Config
      configs.Add(gravarAgregado)
    End If
    gravarAgregado.Campo = DAL.ConfigExportacoesService.Campos.Agregado
    gravarAgregado.Substituir = ckbAgregado.Checked
    gravarAgregado.Valor = txtAgregado.Text

    Dim gravarDesempregadas As DAL.ConfigExportacoesService.Config = configs.FirstOrDefault(Function(x) x.Campo = DAL.ConfigExportacoesService.Campos.Desempregada)
    If gravarDesempregadas Is Nothing Then
      gravarDesempregadas = New DAL.ConfigExportacoesService.Config
      configs.Add(gravarDesempregadas)
    End If
    gravarDesempregadas.Campo = DAL.ConfigExportacoesService.Campos.Desempregada
    gravarDesempregadas.Substituir = ckbDesempregadas.Checked
    gravarDesempregadas.Valor = txtDesempregadas.Text

    Dim gravarDependentes As DAL.ConfigExportacoesService.Config = configs.FirstOrDefault(Function(x) x.Campo = DAL.ConfigExportacoesService.Campos.Dependente)
    If gravarDependentes Is Nothing Then
      gravarDependentes = New DAL.ConfigExportacoesService.Config
      configs.Add(gravarDependentes)
    End If
    gravarDependentes.Campo = DAL.ConfigExportacoesService.Campos.Dependente
    gravarDependentes.Substituir = ckbDependentes.Checked
    gravarDependentes.Valor = txtDependentes.Text

    Dim gravarDataFim As DAL.ConfigExportacoesService.Config = configs.FirstOrDefault(Function(x) x.Campo = DAL.ConfigExportacoesService.Campos.DataFimCicloEducativo)
    If gravarDataFim Is Nothing Then
      gravarDataFim = New DAL.ConfigExportacoesService.Config
      configs.Add(gravarDataFim)
    End If
    gravarDataFim.Campo = DAL.ConfigExportacoesService.Campos.DataFimCicloEducativo
    gravarDataFim.Substituir = ckbDataFim.Checked
    gravarDataFim.Valor = txtFim.Text

    Dim gravarDataInicio As DAL.ConfigExportacoesService.Config = configs.FirstOrDefault(Function(x) x.Campo = DAL.ConfigExportacoesService.Campos.DataInicioCicloEducativo)
    If gravarDataInicio Is Nothing Then
      gravarDataInicio = New DAL.ConfigExportacoesService.Config
      configs.Add(gravarDataInicio)
    End If
    gravarDataInicio.Campo = DAL.ConfigExportacoesService.Campos.DataInicioCicloEducativo
    gravarDataInicio.Substituir = ckbDataInicio.Checked
    gravarDataInicio.Valor = txtInicio.Text

    Dim gravarPessoasInatias As DAL.ConfigExportacoesService.Config = configs.FirstOrDefault(Function(x) x.Campo = DAL.ConfigExportacoesService.Campos.PessoasInativasAgregado)
    If gravarPessoasInatias Is Nothing Then
      gravarPessoasInatias = New DAL.ConfigExportacoesService.Config
      configs.Add(gravarPessoasInatias)
    End If
    gravarPessoasInatias.Campo = DAL.ConfigExportacoesService.Campos.PessoasInativasAgregado
    gravarPessoasInatias.Substituir = ckbPessoasInativas.Checked
    gravarPessoasInatias.Valor = txtPessoasInativas.Text

    ' Save receives the full list, new and existing entries alike. The confirmation message is
    ' shown only after Save returns without throwing.
    DAL.ConfigExportacoesService.Save(configs)

    MyMsg.W("Dados guardados.")
  End Sub
End Class
