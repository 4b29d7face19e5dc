Imports MilaLia.Core
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Shared
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL

''' <summary>
''' Exports the trainees of the active project to the SIIFSE trainee workbook, filled from the
''' embedded template. The household counts and the cycle dates take the values set in "Configuração
''' de exportações" where the trainee has none, or always when that setting says to replace them.
''' </summary>
Public Class btExportaFormandos
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    Private Sub btExelFormandos_Click(sender As Object, e As EventArgs) Handles btExelFormandos.Click
        ' Users of this type get no export and no message.
        If UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            Exit Sub
        End If

        GeraDadosParaExcel()

    End Sub

    Private Sub GeraDadosParaExcel()

        ' With no active project, the click does nothing and shows no message.
        If IsNothing(SessionData.ProjectoActivo) Then Exit Sub

        Dim sFormandos As New FormandosServices
        Dim lFormandos = sFormandos.GetFormandosDoProjecto(SessionData.ProjectoActivo)

        If lFormandos.Count = 0 Then
            MyMsg.W("Não existem formandos neste projeto.")
            Exit Sub
        End If

        Dim Formandos As New List(Of Formando)
        ' Each trainee is loaded again in full by its idFormando, in name order, so the workbook
        ' rows come out alphabetically by name and the checks below see every field of the
        ' trainee.
        For Each f In lFormandos.OrderBy(Function(x) x.Nome)
            Formandos.Add(New Formando(f.idFormando))
        Next

        ' Validation stops at the first trainee with missing data and shows a single warning.
        ' Nothing is exported until every trainee passes.
        If VerificacoesExcelOK(Formandos) = False Then
            Return
        End If

        ' The export settings and the four code lists are each loaded once per export. The
        ' per-trainee lookups below then search these lists in memory with FirstOrDefault instead
        ' of querying once per trainee.
        Dim configs As List(Of ConfigExportacoesService.Config) = ConfigExportacoesService.GetConfigs()
        Dim ListNacionalidades = (New NacionalidadeCollection()).Load.GetList
        Dim ListTiposDoc = (New TipoDocumentoIdentificacaoCollection()).Load.GetList
        Dim ListHabilitacoes = (New HabilitacoesCollection()).Load.GetList
        Dim ListSituacoesEmprego = (New SituacaoEmpregoCollection()).Load.GetList

        ' Every column holds text and the columns follow the workbook's column order. Each row is
        ' later turned into a list of strings in this same order, so adding, removing or
        ' reordering a column here shifts every value after it.
        Dim DT As New DataTable

        DT.Columns.Add("NIF", System.Type.GetType("System.String"))
        DT.Columns.Add("Nº Doc ID", System.Type.GetType("System.String"))
        DT.Columns.Add("Tipo Doc", System.Type.GetType("System.String"))
        DT.Columns.Add("Nome", System.Type.GetType("System.String"))
        DT.Columns.Add("Data de nascimento", System.Type.GetType("System.String"))
        DT.Columns.Add("Sexo", System.Type.GetType("System.String"))
        DT.Columns.Add("Nacionalidade", System.Type.GetType("System.String"))
        DT.Columns.Add("Morada", System.Type.GetType("System.String"))
        DT.Columns.Add("Código Postal", System.Type.GetType("System.String"))
        DT.Columns.Add("Telefone", System.Type.GetType("System.String"))
        DT.Columns.Add("Email", System.Type.GetType("System.String"))
        DT.Columns.Add("NISS", System.Type.GetType("System.String"))
        DT.Columns.Add("Habilitações", System.Type.GetType("System.String"))
        DT.Columns.Add("Situação face ao emprego", System.Type.GetType("System.String"))
        DT.Columns.Add("Nº pessoas do agregado", System.Type.GetType("System.String"))
        DT.Columns.Add("Nº dependentes", System.Type.GetType("System.String"))
        DT.Columns.Add("Nº desempregados no agregado", System.Type.GetType("System.String"))
        DT.Columns.Add("Nº inativos no agregado", System.Type.GetType("System.String"))
        DT.Columns.Add("Curso", System.Type.GetType("System.String"))
        DT.Columns.Add("Turma", System.Type.GetType("System.String"))
        DT.Columns.Add("Início do ciclo", System.Type.GetType("System.String"))
        DT.Columns.Add("Fim do ciclo", System.Type.GetType("System.String"))
        DT.AcceptChanges()

        For Each Formando In Formandos

            ' When the trainee has no action in this project, oAccao is Nothing. Course and class
            ' then export empty, and the cycle dates are empty unless the export settings supply
            ' them.
            Dim oAccao As Accao = sFormandos.GetAccaoDoFormando(Formando.Pk_FormandoFSE, SessionData.ProjectoActivo.Pk_Projecto)

            Dim CodigoPostal = Formando.CodigoPostal
            If Formando.CodigoPostal <> "" Then
                ' Same reading as the trainers' export: "1000-123 Lisboa" and "1000 123" both give
                ' "1000-123".
                Dim cps = Split(Formando.CodigoPostal, "-")
                If cps.Length = 1 Then
                    cps = Split(Formando.CodigoPostal, " ")
                    ' A text whose first word is not a number, such as "Lisboa", has no usable
                    ' postal code. Both parts become empty, so the exported code is "".
                    If Not IsNumeric(cps(0)) Then
                        cps = {"", ""}
                    End If
                End If
                Dim cp1 = Trim(cps(0))
                ' Only the first word after the separator is kept as the second part. A second
                ' part that is not numeric is dropped: "1000-ABC" and "1000" alone both give
                ' "1000".
                Dim cp2 = If(cps.Length > 1, Trim(Split(Trim(cps(1)), " ")(0)), "")
                CodigoPostal = cp1 & If(IsNumeric(cp2), "-" & cp2, "")
            End If

            Dim TipoDoc = ListTiposDoc.FirstOrDefault(Function(x) x.Pk_TipoDocumentoIdentificacao = Formando.Fk_TipoDocumentoIdentificacao)
            Dim Nacionalidade = ListNacionalidades.FirstOrDefault(Function(x) x.Pk_Nacionalidade = Formando.Fk_Nacionalidade)
            Dim Habilitacao = ListHabilitacoes.FirstOrDefault(Function(x) x.Pk_Habilitacoes = Formando.Fk_Habilitacoes)
            Dim SituacaoEmprego = ListSituacoesEmprego.FirstOrDefault(Function(x) x.Pk_SituacaoEmprego = Formando.Fk_SituacaoEmprego)

            ' A household count of 0 is treated as unknown and exported empty. This lets
            ' ValorExportacao fill it from the export settings, for example 0 with a set value of
            ' "3" exports "3".
            Dim Agregado As String = If(Formando.NumPessoasAgregado = 0, "", CStr(Formando.NumPessoasAgregado))
            Dim InicioCiclo As String = ""
            Dim FimCiclo As String = ""
            ' Cycle dates are written as yyyy-MM-dd whatever the session culture, so 15 September
            ' 2023 becomes "2023-09-15".
            If oAccao IsNot Nothing AndAlso oAccao.DataInicioCicloHasValue Then InicioCiclo = oAccao.DataInicioCiclo.ToString("yyyy-MM-dd")
            If oAccao IsNot Nothing AndAlso oAccao.DataFimCicloHasValue Then FimCiclo = oAccao.DataFimCiclo.ToString("yyyy-MM-dd")

            ' The values must follow the column order of DT.
            DT.Rows.Add(Utils.TryGetValue(Of String)(Formando.NIF, "") _
                        , Utils.TryGetValue(Of String)(Formando.NumeroDocumentoIdentificacao, "") _
                        , If(TipoDoc Is Nothing, "", TipoDoc.CodigoFSE & " - " & TipoDoc.Designacao) _
                        , Utils.TryGetValue(Of String)(Formando.Nome, "") _
                        , Utils.TryGetValue(Of String)(Formando.DataNascimento, "") _
                        , Utils.TryGetValue(Of String)(Formando.Sexo, "") _
                        , If(Nacionalidade Is Nothing, "", Nacionalidade.CodigoFSE & " - " & Nacionalidade.Designacao) _
                        , Utils.TryGetValue(Of String)(Formando.Residencia, "") _
                        , Utils.TryGetValue(Of String)(CodigoPostal, "") _
                        , Utils.TryGetValue(Of String)(Formando.Telefone, "") _
                        , Utils.TryGetValue(Of String)(Formando.Email, "") _
                        , Utils.TryGetValue(Of String)(Formando.NISS, "") _
                        , If(Habilitacao Is Nothing, "", Habilitacao.CodigoFSE & " - " & Habilitacao.Designacao) _
                        , If(SituacaoEmprego Is Nothing, "", SituacaoEmprego.CodigoFSE & " - " & SituacaoEmprego.Designacao) _
                        , ValorExportacao(configs, ConfigExportacoesService.Campos.Agregado, Agregado) _
                        , ValorExportacao(configs, ConfigExportacoesService.Campos.Dependente, "") _
                        , ValorExportacao(configs, ConfigExportacoesService.Campos.Desempregada, "") _
                        , ValorExportacao(configs, ConfigExportacoesService.Campos.PessoasInativasAgregado, "") _
                        , If(oAccao Is Nothing, "", oAccao.NumeroCurso & " - " & oAccao.Designacao) _
                        , If(oAccao Is Nothing, "", oAccao.DesignacaoTurma) _
                        , ValorExportacao(configs, ConfigExportacoesService.Campos.DataInicioCicloEducativo, InicioCiclo) _
                        , ValorExportacao(configs, ConfigExportacoesService.Campos.DataFimCicloEducativo, FimCiclo))

        Next

        ' The blank SIIFSE workbook ships inside the assembly. The rows are written into a copy of
        ' it read from these bytes, and the embedded resource itself is not changed.
        Dim bytes = EmbeddedResourceLoader.LoadEmbeddedBytes("SIIFSE_FORMANDOS_TEMPLATE.xlsx")

        Dim ms = New IO.MemoryStream(bytes)

        ' Each row becomes a list of strings in DT column order. FillExcel writes these lists
        ' into the embedded template.
        Dim linha As New List(Of List(Of Object))
        For Each vRow As DataRow In DT.Rows

            Dim linhaLista As New List(Of Object)

            For Each CurrentDataColumn As DataColumn In DT.Columns
                If vRow(CurrentDataColumn.ColumnName) Is Nothing Then
                    linhaLista.Add("")
                Else
                    linhaLista.Add(vRow(CurrentDataColumn.ColumnName).ToString)
                End If
            Next

            linha.Add(linhaLista)
        Next

        ' FillExcel writes the row lists into the template read from ms and returns the filled
        ' workbook as bytes, which are sent to the user as Formandos.xlsx.
        Dim bytesExcel = ManageExcel.Utils.FillExcel(linha, ms)

        ' Hidden JPrint controls left by earlier exports are removed and disposed first. Without
        ' this, every click would leave one more hidden control on this button.
        For Each vOldExport In Me.Controls.OfType(Of JPrint)().ToList()
            Me.Controls.Remove(vOldExport)
            vOldExport.Dispose()
        Next

        ' The hidden JPrint is added to this control's Controls before Print is called, as the
        ' MEFF export pop-up also does, and it is kept until the next export removes it.
        Dim vExport = New JPrint With {.Visible = False}
        Me.Controls.Add(vExport)

        vExport.Print(bytesExcel, "Formandos.xlsx", DownloadContentType.Excel)

    End Sub

    ''' <summary>
    ''' The value set in "Configuração de exportações" for the field replaces the trainee's own
    ''' value when it is marked to replace, or when the trainee has none.
    ''' </summary>
    Private Function ValorExportacao(configs As List(Of ConfigExportacoesService.Config), campo As ConfigExportacoesService.Campos, valorProprio As String) As String
        ' Only the first setting found for the field counts. Worked cases: own "" with set value
        ' "3" and no replace gives "3"; own "4" with no replace gives "4"; own "4" with replace
        ' gives "3"; a set value of Nothing gives "". With no setting at all, the own value is
        ' returned unchanged.
        Dim c = configs.FirstOrDefault(Function(x) x.Campo = campo)
        If c Is Nothing Then Return valorProprio
        If c.Substituir OrElse valorProprio = "" Then Return Utils.TryGetValue(Of String)(c.Valor, "")
        Return valorProprio
    End Function

    ''' <summary>
    ''' The fields are checked in a fixed order: name, NIF, identity document number, birth date,
    ''' sex. The first trainee failing any check gets the only warning, so later problems show up
    ''' only on the next attempt.
    ''' </summary>
    Private Function VerificacoesExcelOK(Formandos As List(Of Formando)) As Boolean

        For Each Formando In Formandos

            ' In Visual Basic, comparing a string with "" by = also treats Nothing as equal. A
            ' trainee whose name or other field was never set fails this check the same way as an
            ' empty one.
            If Formando.Nome = "" Then
                MyMsg.W("Existem formandos sem nome.")
                Return False
            End If

            ' A NIF of "0" counts as missing, and so does an empty one.
            If Formando.NIF = "" Or Formando.NIF = "0" Then
                MyMsg.W("Não indicou o NIF no formando " & Formando.Nome)
                Return False
            End If

            ' The identity document number follows the same rule as the NIF: empty, Nothing and
            ' "0" all count as missing.
            If Formando.NumeroDocumentoIdentificacao = "" Or Formando.NumeroDocumentoIdentificacao = "0" Then
                MyMsg.W("Não indicou o nº do documento de identificação no formando " & Formando.Nome)
                Return False
            End If

            If Formando.DataNascimento = "" Then
                MyMsg.W("Não indicou a data de nascimento no formando " & Formando.Nome)
                Return False
            End If

            If Formando.Sexo = "" Then
                MyMsg.W("Não indicou o sexo no formando " & Formando.Nome)
                Return False
            End If

        Next

        ' Reached only when every trainee has a name, NIF, identity document number, birth date
        ' and sex. An empty list also returns True, but GeraDadosParaExcel has already stopped
        ' with a warning before that case can arise.
        Return True
    End Function


    ''' <summary>
    ''' The report name comes from the designer tooltip and the button text.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.btExelFormandos)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The button caption is the short code shown in the report list, and the tooltip above
            ' supplies the full name.
            Return Me.btExelFormandos.Text
        End Get
    End Property

    ''' <summary>
    ''' Goes through the click handler, so the user-type check and the validation apply here too.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.btExelFormandos.PerformClick()
    End Sub

End Class
