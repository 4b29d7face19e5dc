' Exports to Excel the trainers (Formador) linked to the active project's actions (Accao). A
' click, or Print from the report-button interface, runs GeraDadosParaExcel. It collects the
' trainers, checks that each has every field the export needs, and maps each to one text row of
' coded values. It then fills an embedded workbook template with the rows and sends it as a
' download through a hidden JPrint control. CriaDoc writes a DataTable to a temporary .xls file
' with its own header row.
Imports MilaLia.Core
Imports MilaLia.Core.Excel
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Shared
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL

Public Class btExportaFormadores
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IAmReportButton

    Private Sub btExelFormadores_Click(sender As Object, e As EventArgs) Handles btExelFormadores.Click
        ' When the session flag TipoUtilizadorProgramaInovar is set, the click does nothing and no
        ' file is produced.
        If UserSession.GetFromSession.TipoUtilizadorProgramaInovar Then
            Exit Sub
        End If

        GeraDadosParaExcel()


    End Sub

    Private Sub GeraDadosParaExcel()

        ' Nothing at all happens, not even a warning, when no project is active.
        If Not IsNothing(SessionData.ProjectoActivo) Then
            ' Two-step lookup: first the distinct keys of every action in the active project, then
            ' the distinct trainer keys assigned to those actions. A trainer who teaches several
            ' actions therefore appears only once.
            Dim _ListaTurmas = (From t As Accao In (New AccaoCollection).Where(Accao.Columns.Fk_Projecto, SessionData.ProjectoActivo.Pk_Projecto).Load Select t.Pk_Accao).Distinct
            Dim _ListaFormadoresTurma = (From t As FormadorEmAccao In DB.Select.From(FormadorEmAccao.Schema).Where(FormadorEmAccao.Columns.Fk_Accao).In(_ListaTurmas).ExecuteAsCollection(Of FormadorEmAccaoCollection)() Select t.Fk_Formador).Distinct

            Dim Formadores As FormadorCollection = DB.Select.From(Formador.Schema).Where(Formador.Columns.Pk_Formador).In(_ListaFormadoresTurma).ExecuteAsCollection(Of FormadorCollection)

            If Formadores.Count = 0 Then
                MyMsg.W("Não existem formadores nesta turma.")
                Exit Sub
            End If

            ' Validation stops at the first trainer with a problem and shows a single warning, so
            ' the whole export is cancelled rather than exporting a partial list.
            Dim vStop As Boolean = VerificacoesExcelOK(Formadores)
            If vStop = False Then
                Return
            End If


            Dim DT As New DataTable

            DT.Columns.Add("Tipo", System.Type.GetType("System.String"))
            DT.Columns.Add("NIF", System.Type.GetType("System.String"))
            DT.Columns.Add("Nº Doc ID", System.Type.GetType("System.String"))
            DT.Columns.Add("Tipo Doc", System.Type.GetType("System.String"))
            DT.Columns.Add("Denominação", System.Type.GetType("System.String"))
            DT.Columns.Add("Morada", System.Type.GetType("System.String"))
            DT.Columns.Add("Código Postal", System.Type.GetType("System.String"))
            DT.Columns.Add("País", System.Type.GetType("System.String"))
            DT.Columns.Add("Telefone", System.Type.GetType("System.String"))
            DT.Columns.Add("Email", System.Type.GetType("System.String"))
            DT.Columns.Add("Vínculo", System.Type.GetType("System.String"))
            DT.Columns.Add("Habilitação para a docência", System.Type.GetType("System.String"))
            DT.Columns.Add("Nº CAP/CCP", System.Type.GetType("System.String"))
            ' The 13 columns are added in the order the row values are passed to DT.Rows.Add
            ' below; the two must stay aligned.
            DT.AcceptChanges()
            Dim ListNacionalidades = (New NacionalidadeCollection()).Load.GetList
            For Each Formador In Formadores

                Dim vVinculo As New Vinculo(Formador.Fk_Vinculo)
                ' Validation only lets Tipo 1 or 2 through, so 1 becomes "N - Nacional" and 2
                ' becomes "E - Estrangeiro".
                Dim Tipo = IIf(Formador.Tipo = 1, "N - Nacional", "E - Estrangeiro")
                Dim CodigoPostal = Formador.CodigoPostal

                ' Normalises the postal code to "NNNN-NNN", or to just the first part. For
                ' example, "4700-123 Braga" gives "4700" and "123", so the result is "4700-123".
                ' "4700 Braga" splits on the space, and "Braga" is not numeric, so the result is
                ' "4700". "Braga" has a non-numeric first token, so both parts are blanked and the
                ' result is "".
                If Formador.CodigoPostal <> "" Then

                    Dim cps = Split(Formador.CodigoPostal, "-")

                    If cps.Length = 1 Then
                        cps = Split(Formador.CodigoPostal, " ")
                        If Not IsNumeric(cps(0)) Then
                            cps = {"", ""}
                        End If
                    End If

                    Dim cp1 = Trim(cps(0))
                    ' Only the first space-separated token after the dash is kept, so any town
                    ' name that follows the suffix is dropped.
                    Dim cp2 = If(cps.Length > 1, Trim(Split(Trim(cps(1)), " ")(0)), "")

                    CodigoPostal = cp1 & If(IsNumeric(cp2), "-" & cp2, "")

                End If

                Dim Vinculo = ""
                ' Only CodigoFSE 1, 2 and 3 map to an export code. Any other value leaves the
                ' Vínculo column empty.
                Select Case vVinculo.CodigoFSE
                    Case 1
                        Vinculo = "7 - Contrato de Trabalho em Funções Públicas"
                    Case 2
                        Vinculo = "9 - Contrato Termo Certo"
                    Case 3
                        Vinculo = "12 - Outros Vínculos Análogos"
                    Case Else

                End Select
                Dim TipoDoc = ""

                ' Document type is inferred from the number alone: an all-numeric number is
                ' treated as BI, and anything containing letters as Cartão de Cidadão.
                If IsNumeric(Formador.NumeroDocumentoIdentificacao) Then
                    TipoDoc = "1 - BI"
                Else
                    TipoDoc = "4 - Cartão de Cidadão"
                End If

                Dim Pais = Formador.Pais
                ' The free-text country is matched against the nationality list, ignoring case and
                ' accents. On a match the cell becomes "code - designation"; otherwise the raw
                ' text is exported unchanged.
                Dim vnacionalidade = ListNacionalidades.FirstOrDefault(Function(x) x.Designacao.ToUpper.StripAccents = Formador.Pais.ToUpper.StripAccents)
                If vnacionalidade IsNot Nothing Then
                    Pais = vnacionalidade.CodigoFSE & " - " & vnacionalidade.Designacao
                End If

                ' The last two columns are constants: every trainer is exported with "Sim" for
                ' teaching qualification and an empty CAP/CCP number.
                DT.Rows.Add(Tipo _
                            , Utils.TryGetValue(Of String)(Formador.NIF, "") _
                            , Utils.TryGetValue(Of String)(Formador.NumeroDocumentoIdentificacao, "") _
                            , Utils.TryGetValue(Of String)(TipoDoc, "") _
                            , Utils.TryGetValue(Of String)(Formador.Nome, "") _
                            , Utils.TryGetValue(Of String)(Formador.Morada, "") _
                            , Utils.TryGetValue(Of String)(CodigoPostal, "") _
                            , Utils.TryGetValue(Of String)(Pais, "") _
                            , Utils.TryGetValue(Of String)(Formador.Telefone, "") _
                            , Utils.TryGetValue(Of String)(Formador.Email, "") _
                            , Vinculo, "Sim", "")

            Next

            If DT.Rows.Count = 0 Then
                MyMsg.W("Não existem dados para imprimir.")
                Exit Sub
            End If

            Dim bytes = EmbeddedResourceLoader.LoadEmbeddedBytes("SIIFSE_FORMADORES_TEMPLATE.xlsx")

            Dim ms = New IO.MemoryStream(bytes)

            ' Each DataRow is turned into a list of strings in the DataTable's column order.
            ' FillExcel receives only these values, not the column names.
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

            Dim bytesExcel = ManageExcel.Utils.FillExcel(linha, ms)

            ' Any JPrint controls left from earlier exports are removed and disposed first, so
            ' repeated clicks do not pile up hidden controls.
            For Each vOldExport In Me.Controls.OfType(Of JPrint)().ToList()
                Me.Controls.Remove(vOldExport)
                vOldExport.Dispose()
            Next

            Dim vExport = New JPrint With {.Visible = False}
            Me.Controls.Add(vExport)

            vExport.Print(bytesExcel, "Formadores.xlsx", DownloadContentType.Excel)



        End If

    End Sub

    ''' <summary>
    ''' Writes the column names into row 0 on the first pass and the data from row 1 onward, so the
    ''' header sits above the data. With an empty table the loop never runs and not even the header
    ''' is written. The file goes into the current user's temporary web folder. It is then opened
    ''' with "º" removed from the name and ".xls" appended. The table passed in is cleared and
    ''' disposed, so the caller must not reuse it.
    ''' </summary>
    Private Sub CriaDoc(ByVal NomeFicheiro As String, ByVal DT As DataTable)

        Dim Pasta As String = Utils.GetPhysicalWebPathPastaTemporaria(Me, UserSession.GetFromSession.IDUtilizadorPrograma)
        Dim NomeFicheiroPhysicalPath As String = Pasta & NomeFicheiro
        Dim fs As New System.IO.FileStream(NomeFicheiroPhysicalPath, System.IO.FileMode.OpenOrCreate)
        Dim writer As New ExcelWriter(fs)
        ' rows is the last index, so the loop runs 0 To Count-1. A count of 0 gives 0 To -1, which
        ' does not execute.
        Dim rows As Integer = DT.Rows.Count - 1
        Dim cols As Integer = DT.Columns.Count
        Dim i As Integer = 0
        Dim j As Integer = 1
        Dim k As Integer = 0
        writer.BeginWrite()
        For i = 0 To rows

            If i = 0 Then
                For k = 0 To cols - 1
                    writer.WriteCell(0, k, DT.Columns(k).ColumnName.ToString)
                Next
            End If

            For k = 0 To cols - 1

                writer.WriteCell(j, k, DT.Rows(i)(k))

            Next
            j = j + 1

        Next
        writer.EndWrite()
        fs.Close()
        DT.Clear()
        DT.Dispose()

        ShowDocument.AbreDocumento(NomeFicheiroPhysicalPath, NomeFicheiro.Replace("º", "") & ".xls")

    End Sub

    ''' <summary>
    ''' Returns False after warning about the first trainer that fails a check, and returns True
    ''' only when every trainer passes all of them. The checks run in a fixed order, so the message
    ''' shown depends on which field is missing first.
    ''' </summary>
    Private Function VerificacoesExcelOK(Formadores As FormadorCollection) As Boolean

        For Each Formador In Formadores


            If Formador.Nome = "" Then
                MyMsg.W("Existem formadores sem nome.")
                Return False
            End If

            ' For Fk_Vinculo 3, up to three problems of the same trainer are concatenated into one
            ' warning. The messages are joined with no separator.
            If Formador.Fk_Vinculo = 3 Then
                Dim Aviso = ""

                If Formador.Independente = False Then
                    Aviso = Aviso & "O formador " & Formador.Nome & " com vinculo externo tem que ser independente."
                End If

                If Formador.ValidadeCAP = "" Then
                    Aviso = Aviso & "O formador " & Formador.Nome & " com vinculo externo não tem validade CAP."
                End If

                If Formador.NumeroCAP = "" Then
                    Aviso = Aviso & "O formador " & Formador.Nome & " com vinculo externo não tem numero CAP."
                End If

                If Aviso <> "" Then
                    MyMsg.W(Aviso)
                    Return False
                End If

            End If

            ' Trainer type must be 1 or 2, and NIF and document number are rejected when empty or
            ' "0".
            If Not Formador.Tipo = 1 And Not Formador.Tipo = 2 Then
                MyMsg.W("Não indicou o tipo no formador " & Formador.Nome)
                Return False
            End If

            If Formador.NIF = "" Or Formador.NIF = "0" Then
                MyMsg.W("Não indicou o NIF no formador " & Formador.Nome)
                Return False
            End If

            If Formador.NumeroDocumentoIdentificacao = "" Or Formador.NumeroDocumentoIdentificacao = "0" Then
                MyMsg.W("Não indicou o nº do documento de identificação no formador " & Formador.Nome)
                Return False
            End If

            If Formador.Morada = "" Then
                MyMsg.W("Não indicou o morada no formador " & Formador.Nome)
                Return False
            End If

            If Formador.CodigoPostal = "" Then
                MyMsg.W("Não indicou o código postal no formador " & Formador.Nome)
                Return False
            End If

            If Formador.Pais = "" Then
                MyMsg.W("Não indicou o país no formador " & Formador.Nome)
                Return False
            End If


            ' The vínculo key must be 1, 2 or 3.
            If Not Formador.Fk_Vinculo = 1 And Not Formador.Fk_Vinculo = 2 And Not Formador.Fk_Vinculo = 3 Then
                MyMsg.W("Não indicou o vinculo no formador " & Formador.Nome)
                Return False
            End If

        Next


        Return True
    End Function


    ''' <summary>
    ''' The long report name is the button's tooltip text, and the short name below is the button
    ''' caption.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.btExelFormadores)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btExelFormadores.Text
        End Get
    End Property

    ''' <summary>
    ''' Goes through the click handler, so the same session check and validation apply as for a
    ''' manual click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.btExelFormadores.PerformClick()
    End Sub

End Class
