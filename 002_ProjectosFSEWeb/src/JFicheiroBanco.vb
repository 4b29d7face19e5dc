' Builds and downloads bank transfer files that pay students of the active project, either as a
' tab-separated text file or as SEPA XML files. The user picks a month, which loads that month's
' documents into myListDados. The documents are then grouped by payee into the DGRecibos grid,
' where rows are ticked and txtTotal keeps the running sum. Each grid row's Tag holds a
' DTOFornecedor, and the SEPA generators build their XML from these tags rather than from the
' visible cells. Every generator link first saves the bank fields to the configuration through
' SaveInfo. Selections whose total is above 500000 are split into several SEPA files and
' downloaded as one zip.
Imports System.IO
Imports System.Text

Imports Gizmox.WebGUI.Forms

Imports ProjectosFSE.DAL

Imports SubSonic
Imports MilaLia.Core.Query.Methods

Imports MilaLia.Core
Imports MilaLia.Core.Shared
Imports MilaLia.Core.SQL

Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Collections.Generic
Imports MilaLia.Core.Extensions.Dates
Imports MilaLia.Core.Extensions.Objects
Imports MilaLia.Core.Operators
Imports ICSharpCode.SharpZipLib.Zip
Imports ContabilidadeDAL.DAL
Imports MilaLia.Core.Web
Imports ContabilidadeDAL.DALDTOs
Imports InovarDal.DALIDENT

Public Class JFicheiroBanco
    Private sUtil As New ProjectosFSE.DAL.UtilService
    ''' <summary>
    ''' Suffix of the text transfer file name built in btGerarFicheiro_Click.
    ''' </summary>
    Dim DataFolhaCofre As String = ""

    ''' <summary>
    ''' Fills the month combo and loads the bank fields that SaveInfo stored earlier, so the form
    ''' reopens with the last IBAN, BIC, reference, date, DGT code and file number.
    ''' </summary>
    Public Sub PopulateForm()

        Style.Styler.ForceApply(Me)

        Dim dtTemp As New DataTable
        dtTemp.Columns.Add("Key", GetType(DateTime))
        dtTemp.Columns.Add("Value", GetType(String))
        dtTemp.AcceptChanges()
        ' The year-1900 row is the "<Escolher>" placeholder. GetData treats any date whose year is
        ' not above 1900 as "no month filter", so choosing it loads every document of the project.
        dtTemp.Rows.Add(New Date(1900, 1, 1), "<Escolher>")
        Dim AnoInicio As Integer = SessionData.ProjectoActivo.DataInicio.Year
        Dim AnoFim As Integer = SessionData.ProjectoActivo.DataFim.Year
        ' Adds one row per month, keyed by the first day of that month, for every year from the
        ' project's start year to its end year inclusive. For example, a project running 2021–2022
        ' gives 24 month rows after the placeholder.
        For i As Integer = AnoInicio To AnoFim
            dtTemp.Rows.Add(New Date(i, 1, 1), (i).ToString & " - Janeiro")
            dtTemp.Rows.Add(New Date(i, 2, 1), (i).ToString & " - Fevereiro")
            dtTemp.Rows.Add(New Date(i, 3, 1), (i).ToString & " - Março")
            dtTemp.Rows.Add(New Date(i, 4, 1), (i).ToString & " - Abril")
            dtTemp.Rows.Add(New Date(i, 5, 1), (i).ToString & " - Maio")
            dtTemp.Rows.Add(New Date(i, 6, 1), (i).ToString & " - Junho")
            dtTemp.Rows.Add(New Date(i, 7, 1), (i).ToString & " - Julho")
            dtTemp.Rows.Add(New Date(i, 8, 1), (i).ToString & " - Agosto")
            dtTemp.Rows.Add(New Date(i, 9, 1), (i).ToString & " - Setembro")
            dtTemp.Rows.Add(New Date(i, 10, 1), (i).ToString & " - Outubro")
            dtTemp.Rows.Add(New Date(i, 11, 1), (i).ToString & " - Novembro")
            dtTemp.Rows.Add(New Date(i, 12, 1), (i).ToString & " - Dezembro")
        Next

        cmbMes.DisplayMember = "Value"
        cmbMes.ValueMember = "Key"
        cmbMes.DataSource = dtTemp
        ' Preselects the first day of the current month, which matches a Key only when the current
        ' month falls inside the project's years.
        cmbMes.SelectedValue = New DateTime(DateTime.Now.Year, DateTime.Now.Month, 1)

        Dim oConfiguracao As ProjectosFSE.Domain.DAL.Configuracao = ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get()
        ' A configuration that has never been saved leaves the controls at their designer
        ' defaults.
        If Not oConfiguracao.IsNew Then
            txtIban.Text = oConfiguracao.IBAN
            txtBicSwift.Text = oConfiguracao.BICSWIFT
            txtReferenciaEscola.Text = oConfiguracao.ReferenciaEscola
            If (oConfiguracao.DataParaTransferencia.HasValue) Then
                DTPData.Value = oConfiguracao.DataParaTransferencia.Value
            End If
            txtCodigoDGT.Text = oConfiguracao.CodigoDGT
            txtNumero.Text = oConfiguracao.NumeroFicheiro
        End If

    End Sub

    ''' <summary>
    ''' Loads the documents for the selected month into myListDados. It rebuilds the rubrica filter
    ''' from the sub-rubricas those documents use, then shows every document in the grid unfiltered.
    ''' </summary>
    Private Sub Preenche()
        myListDados = GetData(cmbMes.SelectedValue)

        'Preenche Rubrica
        Dim lSubrubr As List(Of Integer) = myListDados.Select(Function(x) x.Fk_SubRubrica).Distinct.ToList
        ' Each distinct Fk_SubRubrica is looked up in the full rubrica list with First, so a
        ' document whose sub-rubrica has no matching RubricaEstruturaCustos row raises an
        ' exception here.
        Dim lRubrica2ser As List(Of RubricaEstruturaCustos) = New RubricaEstruturaCustosCollection().Load().GetList()
        Dim dtTemp As New DataTable
        dtTemp.SetStructure
        ' Key 0 is the "<Escolher>" entry; the filter handler treats 0 as "show all documents".
        dtTemp.Rows.Add(0, "<Escolher>")
        lSubrubr.ForEach(Sub(x)
                             dtTemp.Rows.Add(x, lRubrica2ser.First(Function(f) f.Pk_RubricaEstruturaCustos = x).Designacao)
                         End Sub)
        cmbRubrica.SetDataSource(dtTemp, "Key", "Value")
        AddHandler cmbRubrica.SelectedIndexChanged, AddressOf cmbRubrica_SelectedIndexChanged

        PreencheValores(myListDados)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Re-filters the grid by the chosen sub-rubrica. It works on a deep clone so that RemoveAll
    ''' never shrinks myListDados, and a later choice of another rubrica can still see every
    ''' document of the month.
    ''' </summary>
    Private Sub cmbRubrica_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cmbRubrica.SelectedValue IsNot Nothing Then
            Dim idSubr As Integer = Utils.CInteger(CStr(cmbRubrica.SelectedValue))
            Dim lDados As List(Of Documento) = myListDados.DeepClone()

            If idSubr > 0 Then
                lDados.RemoveAll(Function(x) x.Fk_SubRubrica <> idSubr)
            End If

            PreencheValores(lDados)
        End If
    End Sub

    ''' <summary>
    ''' Groups the given documents by payee and adds one grid row per payee, carrying the summed
    ''' document value. The service returns document id mapped to a tuple; rows are only created
    ''' when Item4 is non-zero, and Item4 is used as the IdentAluno key.
    ''' </summary>
    Private Sub PreencheValores(lDados As List(Of Documento))
        Dim oRepo As New DocumentosRDFService
        Dim iDic As Dictionary(Of Integer, Tuple(Of String, String, String, Integer)) = oRepo.GetListaFornecedorDosDocumentos(lDados, ApplicationHelper.GetFromApplication().NomeEscola)

        DGRecibos.Clear()
        ' Distinct on Tuple compares all four items, so documents mapped to identical tuples yield
        ' a single grid row.
        For Each tupl As Tuple(Of String, String, String, Integer) In iDic.Values.Distinct
            Dim lStg As List(Of String) = New List(Of String)
            Dim dtot As Double = 0

            ' Documents are summed by matching only Item1 and Item2. Every document sharing those
            ' two values adds to this payee's total, even when Item3 or Item4 differ.
            For Each kvp As KeyValuePair(Of Integer, Tuple(Of String, String, String, Integer)) In iDic.Where(Function(x) x.Value.Item1 = tupl.Item1 AndAlso x.Value.Item2 = tupl.Item2)
                Dim oDoc As Documento = lDados.FirstOrDefault(Function(x) x.Pk_Documento = kvp.Key)
                dtot += oDoc.ValorDocumento
                ' The tooltip line shows the running total, not the single document's value. For
                ' example, documents worth 10 and 15.5 give the lines "A: 10" and "B: 25.5".
                lStg.Add(oDoc.NumeroDocGeral & ": " & dtot.ToString)
            Next

            If tupl.Item4 <> 0 Then
                Dim oAluno As New IdentAluno(tupl.Item4)

                Dim bUsar As Boolean = True
                ' A student is payable only with a trimmed IBAN of at least 25 characters and a
                ' non-blank BIC. Otherwise the Usar box starts unticked.
                If Trim(oAluno.Iban).Length < 25 OrElse Trim(oAluno.Swift_Bic) = "" Then
                    bUsar = False
                End If

                DGRecibos.Rows.Add(oAluno.Iban, oAluno.Swift_Bic, oAluno.Nome, Math.Round(dtot, 2), bUsar, oAluno.NumeroProcesso)
                Dim oRow As DataGridViewRow = DGRecibos.LastRow()
                ' Locking the Usar cell of an unpayable row stops both manual ticking and chkTodos
                ' from selecting it.
                oRow.Cells(dgtUsar.Name).ReadOnly = bUsar = False
                oRow.Cells(dgtFornecedor.Index).ToolTipText = String.Join(Environment.NewLine, lStg)

                ' preenche o tag
                Dim _Fornecedor As New DTOFornecedor(0, "", True, oAluno.Nome, oAluno.NFiscal, oAluno.SubsidioNumero, oAluno.Residencia, 0, "", "", "", oAluno.Iban, "", "", "", "", "", "", dtot, 0, "", oAluno.Iban, oAluno.Swift_Bic, 0)
                ' The SEPA generators read this DTO instead of the cells, so its IBAN, BIC and the
                ' unrounded total dtot are what reach the XML. The grid shows the total rounded to
                ' two decimals.
                oRow.Tag = _Fornecedor

            End If

        Next

        ' Recomputes txtTotal because the grid has just been rebuilt.
        CalculaTotal()

    End Sub

    ''' <summary>
    ''' Documents of the last loaded month, written only by Preenche and read by the rubrica filter.
    ''' </summary>
    Dim myListDados As List(Of ProjectosFSE.DAL.Documento)

    ''' <summary>
    ''' Collects the ids of project documents linked to any of six student cost tables, restricted
    ''' to the chosen month unless the placeholder date is passed, and loads those documents.
    ''' </summary>
    Private Function GetData(d As Date) As List(Of ProjectosFSE.DAL.Documento)
        Dim dInicio As Date = d
        Dim sData As String = To_ddmmyyyy_ZeroPadded(d)
        ' DataInicio is compared as text in both the hyphen and the slash form of the same date,
        ' so a row matches whichever of the two forms it was stored in.
        Dim sDataMsSql As String = sData.Replace("-", "/")

        Dim lTemp As New List(Of Integer)
        ' The first query selects only Pk_Documento; the following five join a different detail
        ' table with the same project and month conditions.
        Dim SQL As String = ProjectosFSE.DAL.DB.Select(Documento.Columns.Pk_Documento).From(Documento.Schema). _
           InnerJoin(DocumentoFormandoMaterialEstudo.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement

        SQL &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
        If (dInicio.Year > 1900) Then
            SQL &= " And " & DocumentoFormandoMaterialEstudo.Columns.DataInicio & " in ('" & sData & "', '" & sDataMsSql & "')"
        End If
        ' Distinct only removes duplicates within one query. A document found by several joins may
        ' appear more than once in lTemp, which the IN filter below tolerates.
        lTemp.AddRange(Q(BdItem.ProjectosFSE, SQL).Distinct)

        SQL = ProjectosFSE.DAL.DB.Select().From(Documento.Schema). _
           InnerJoin(DocumentoFormandoBolsa.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
        SQL &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
        If (dInicio.Year > 1900) Then
            SQL &= " And " & DocumentoFormandoBolsa.Columns.DataInicio & " in ('" & sData & "', '" & sDataMsSql & "')"
        End If
        lTemp.AddRange(Q(BdItem.ProjectosFSE, SQL).Distinct)

        SQL = ProjectosFSE.DAL.DB.Select().From(Documento.Schema). _
           InnerJoin(DocumentoFormandoAlimentacao.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
        SQL &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
        If (dInicio.Year > 1900) Then
            SQL &= " And " & DocumentoFormandoAlimentacao.Columns.DataInicio & " in ('" & sData & "', '" & sDataMsSql & "')"
        End If
        lTemp.AddRange(Q(BdItem.ProjectosFSE, SQL).Distinct)

        SQL = ProjectosFSE.DAL.DB.Select().From(Documento.Schema). _
           InnerJoin(DocumentoFormandoTransportes.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
        SQL &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
        If (dInicio.Year > 1900) Then
            SQL &= " And " & DocumentoFormandoTransportes.Columns.DataInicio & " in ('" & sData & "', '" & sDataMsSql & "')"
        End If
        lTemp.AddRange(Q(BdItem.ProjectosFSE, SQL).Distinct)

        SQL = ProjectosFSE.DAL.DB.Select().From(Documento.Schema). _
           InnerJoin(DocumentoFormandoAlojamento.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
        SQL &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
        If (dInicio.Year > 1900) Then
            SQL &= " And " & DocumentoFormandoAlojamento.Columns.DataInicio & " in ('" & sData & "', '" & sDataMsSql & "')"
        End If
        lTemp.AddRange(Q(BdItem.ProjectosFSE, SQL).Distinct)

        SQL = ProjectosFSE.DAL.DB.Select().From(Documento.Schema). _
           InnerJoin(DocumentoFormandoOutro.Fk_DocumentoColumn, Documento.Pk_DocumentoColumn).BuildSqlStatement
        SQL &= " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto
        If (dInicio.Year > 1900) Then
            SQL &= " And " & DocumentoFormandoOutro.Columns.DataInicio & " in ('" & sData & "', '" & sDataMsSql & "')"
        End If
        lTemp.AddRange(Q(BdItem.ProjectosFSE, SQL).Distinct)

        ' Returns early so that the IN condition is never built from an empty id list.
        If Not lTemp.Any() Then
            Return New List(Of Documento) ' retornar vazio
        End If

        Return New DocumentoCollection().Where(Documento.Columns.Pk_Documento, Comparison.In, lTemp).Load().GetList()

    End Function

    ''' <summary>
    ''' Writes one tab-separated line per ticked row with a usable IBAN, sends the file to the
    ''' browser through a hidden JPrint, then deletes it.
    ''' </summary>
    Private Sub btGerarFicheiro_Click()

        Dim sCaminhoFicheiro As String = Utils.GetPhysicalWebPathPastaTemporaria(Me, 0) & "\Transferencias_" & DataFolhaCofre & ".txt"
        ' Encoding.Default writes with the server's ANSI code page, and False overwrites any
        ' earlier file with the same name.
        Dim objWriter As New StreamWriter(sCaminhoFicheiro, False, System.Text.Encoding.Default)
        Dim bCriouFicheiro As Boolean = False

        For Each oRow As DataGridViewRow In DGRecibos.Rows
            If CBool(oRow.Cells(dgtUsar.Name).Value) Then
                Dim Ira As String = (oRow.Cells(dgtIban.Index).Value).ToString
                Dim forn As String = (oRow.Cells(dgtFornecedor.Index).Value).ToString
                Dim Bic As String = (oRow.Cells(dgtBIC.Index).Value).ToString
                Dim vlr As String = (oRow.Cells(dgtValor.Index).Value).ToString

                Dim oProc As Object = oRow.Cells(dgtProc.Index).Value
                Dim Proc As String = If(String.IsNullOrEmpty(oProc), "", oProc.ToString)

                ' Layout: name without accents, cut or padded to exactly 27 characters, then IBAN,
                ' value and "Fatura Proc:" plus the process number, cut to 21 characters. The
                ' prefix takes 12 of those 21, so at most 9 characters of the process number
                ' survive.
                If Trim(Ira).Length >= 25 Then
                    Dim sttr As String = Mid(StripAccents(forn), 1, 27).PadRight(27, " "c) & ControlChars.Tab & Ira & ControlChars.Tab & vlr & ControlChars.Tab & Mid("Fatura Proc:" & Proc, 1, 21)
                    objWriter.WriteLine(sttr)
                    bCriouFicheiro = True
                End If
            End If
        Next

        ' The writer is closed before the empty check so the file is complete before JPrint reads
        ' it. When nothing was written, the empty file stays on disk.
        objWriter.Close()

        If Not bCriouFicheiro Then
            MyMsg.W("Não selecionou nenhum registo", "Validação de Dados")
            Return
        End If

        ' se chegar aqui tem ficheiro.
        Dim ofrm As New JPrint() With {.Visible = False}
        Me.Controls.Add(ofrm)
        ofrm.Print(sCaminhoFicheiro, "Transferencias_" & DataFolhaCofre & ".txt", DownloadContentType.Txt)
        ' A failed delete is ignored so that the download already started is not interrupted.
        Try
            File.Delete(sCaminhoFicheiro)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Ticks or unticks every editable row; locked, unpayable rows keep their unticked state.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each oRows As DataGridViewRow In DGRecibos.Rows
            If Not oRows.Cells(dgtUsar.Name).ReadOnly Then
                oRows.Cells(dgtUsar.Name).Value = chkTodos.Checked
            End If
        Next
        CalculaTotal()
    End Sub

    ''' <summary>
    ''' Sums the grid value of each ticked row. Because the grid values are already rounded, this
    ''' total can differ slightly from the sum of the unrounded DTO values used in the SEPA XML.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim dValor As Double = 0
        For Each oitem As DataGridViewRow In DGRecibos.Rows
            If CBool(oitem.Cells(dgtUsar.Name).Value) Then
                Dim dVal As Double = Utils.CDouble(CStr(oitem.Cells(dgtValor.Index).Value))
                dValor += dVal
            End If
        Next
        ' Whenever this runs, txtTotal holds a number, "0" when nothing is ticked. The empty-total
        ' check in the SEPA handlers only fires before any grid fill, and an empty selection is
        ' caught later by the lValores count.
        txtTotal.Text = Math.Round(dValor, 2)
    End Sub


    ''' <summary>
    ''' Keeps the total in step after the user edits a cell such as the Usar checkbox.
    ''' </summary>
    Private Sub DGRecibos_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGRecibos.CellValidated
        CalculaTotal()
    End Sub

    ''' <summary>
    ''' Validates the school's bank fields, gathers the DTOs of ticked rows and produces a standard
    ''' SEPA file. It chooses the split generator when the displayed total exceeds 500000.
    ''' </summary>
    Private Sub btGerarFicheiroSEPA_Click()
        ' valida preenchimento dos dados
        Dim sData As String = ""

        ' Messages are accumulated so the user sees every missing field at once. Each starts with
        ' a new line, so Trim detects whether any was added.
        If Trim(txtReferenciaEscola.Text) = "" Then sData &= vbNewLine & "Não indicou a Referência da Escola"
        If Len(Trim(txtIban.Text)) < 25 Then sData &= vbNewLine & "IBAN da Escola inválido"
        If Len(Trim(txtBicSwift.Text)) < 4 Then sData &= vbNewLine & "BICSWIFT da Escola inválido"
        If String.IsNullOrEmpty(txtTotal.Text) Then sData &= vbNewLine & "Não escolheu nenhum registo."

        If Trim(sData) <> "" Then
            MyMsg.W(sData, "")
            Exit Sub
        End If

        ' validar dados
        Dim Total As Double = CDbl(txtTotal.Text)

        Dim Caminho As String = ""
        ' SEPA output goes to a fixed folder under the web root, created on first use.
        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS SEPA"
        ' verifica directoria e cria caso não exista
        Utils.VerificaExisteDirectoriaECria(Caminho)

        Dim lValores As New List(Of DTOFornecedor)

        ' carrega dados
        For Each oRow As DataGridViewRow In DGRecibos.Rows
            If CBool(oRow.Cells(dgtUsar.Name).Value) Then
                ' Tag is read without a null check. Every row added by PreencheValores has one,
                ' because rows exist only for payees with a non-zero Item4.
                Dim dtoFor As DTOFornecedor = oRow.Tag
                If Trim(dtoFor._IBAN).Length >= 25 Then
                    lValores.Add(dtoFor)
                End If
            End If
        Next

        ' Also covers ticked rows whose DTO IBAN is shorter than 25 characters, since those are
        ' skipped above.
        If lValores.Count = 0 Then
            MyMsg.W("Não selecionou nenhum registo", "Validação de Dados")
            Exit Sub
        End If

        Dim PrefixoIBAN As String = Replace(Replace(Replace(txtIban.Text, ".", ""), "-", ""), ",", "")

        ' The 500000 limit matches the one used to group DTOs in GeraFicheiroSEPA_Partido. Urgente
        ' is always False, and True asks the split generator to empty its temporary folder first.
        If Total > 500000 Then
            GeraFicheiroSEPA_Partido(Caminho, txtReferenciaEscola.Text, DTPData.Value.Date, txtIban.Text, txtBicSwift.Text, ApplicationHelper.GetFromApplication.EscolaNIF, lValores, False, True, False)
            Exit Sub
        Else
            GeraFicheiroSEPA(Caminho, txtReferenciaEscola.Text, DTPData.Value.Date, txtIban.Text, txtBicSwift.Text, ApplicationHelper.GetFromApplication.EscolaNIF, lValores, False, False)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Writes one SEPA.xml through SepaService, validated against the pain.001.001.03 schema, with
    ''' sequence number 1. The DGT flag selects the variant that also embeds the DGT code and file
    ''' number typed on the form.
    ''' </summary>
    Private Sub GeraFicheiroSEPA(Caminho As String, DescrBancoEscola As String, DataRD As Date, IBANEscola As String, SWIFTEscola As String, NIFEscola As String, LValores As List(Of DTOFornecedor), Urgente As Boolean, DGT As Boolean)

        Dim NomeFicheiro As String = "SEPA.xml"
        Dim Ficheiro As String = Caminho & "\" & NomeFicheiro

        ' caminho do XSD schema de validação
        Dim caminhoXSD As String = Utils.GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd"

        Dim Erro As String = ""
        Dim oServ As New SepaService

        ' Processar ficheiro SEPADirect
        If DGT Then
            Erro = oServ.BuildXml_SEPA_DGT(NIFEscola, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, LValores, Ficheiro, caminhoXSD, 1, Urgente, txtCodigoDGT.Text, txtNumero.Text)
        Else
            Erro = oServ.BuildXml_SEPA(NIFEscola, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, LValores, Ficheiro, caminhoXSD, 1, Urgente)
        End If

        ' SepaService reports failure as a non-empty string. The partly written file is then
        ' removed so an invalid XML is never offered for download.
        If Trim(Erro) <> "" Then
            MyMsg.ProgressErrors(Erro)
            If Dir(Ficheiro, FileAttribute.Normal) <> "" Then Kill(Ficheiro)
            Exit Sub
        Else
            Dim ofrm As New JPrint() With {.Visible = False}
            Me.Controls.Add(ofrm)
            ofrm.Print(Ficheiro, NomeFicheiro, DownloadContentType.Xml)
        End If

    End Sub

    ''' <summary>
    ''' Splits the payees into groups whose value sum stays at or below 500000, writes one SEPA XML
    ''' per group into a temporary folder, and zips that folder into Bancos.Zip for download.
    ''' </summary>
    Private Sub GeraFicheiroSEPA_Partido(Caminho As String, DescrBancoEscola As String, DataRD As Date, IBANEscola As String, SWIFTEscola As String, NIFEscola As String, LValores As List(Of DTOFornecedor), Urgente As Boolean, ApagaPastaTemporaria As Boolean, DGT As Boolean)

        Dim Numero As Integer = 1
        Dim Total As Double = 0

        ' caminho do XSD schema de validação
        Dim caminhoXSD As String = Utils.GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd"
        Dim CaminhoInicial As String = Caminho

        Dim dValores As New Dictionary(Of Integer, List(Of DTOFornecedor))
        Dim pasta As String = CaminhoInicial & "\TMP_Ficheiros"

        ' Old files are removed so the zip only holds this run's output; errors, such as the
        ' folder not existing yet, are ignored because the folder is created just after.
        If ApagaPastaTemporaria Then
            Try
                For Each foldr As String In Directory.GetFiles(pasta)
                    File.Delete(foldr)
                Next
            Catch ex As Exception

            End Try
        End If

        Utils.VerificaExisteDirectoriaECria(pasta)

        Dim _Lista As New List(Of DTOFornecedor)

        ' Groups are filled greedily in list order. For example, values 300000, 150000, 100000 and
        ' 450000 give groups {300000, 150000}, {100000} and {450000}. A single value above the
        ' limit still forms a group of its own.
        For Each oRowAgru2 In LValores

            Total += oRowAgru2.Observacoes_Fornecedor

            If Total <= 500000 Then
                _Lista.Add(oRowAgru2)
                If Not dValores.ContainsKey(Numero) Then
                    ' A copy of _Lista is stored because _Lista is cleared and reused when the
                    ' next group starts; storing the list itself would empty earlier groups.
                    dValores.Add(Numero, New List(Of DTOFornecedor)(_Lista))
                Else
                    dValores(Numero) = New List(Of DTOFornecedor)(_Lista)
                End If
            Else
                ' reset
                Total = oRowAgru2.Observacoes_Fornecedor
                ' If the very first value already exceeds the limit, numbering starts at 2 and key
                ' 1 never exists.
                Numero += 1
                _Lista.Clear()
                _Lista.Add(oRowAgru2)
                dValores.Add(Numero, New List(Of DTOFornecedor)(_Lista))
            End If

        Next

        ' loop principal
        Dim oServ As New SepaService
        Dim fileCount As Integer = 1

        For Each keyNum As Integer In dValores.Keys

            ' Files are named after the group key, e.g. "1SEPA.xml", "2SEPA.xml", so each group
            ' gets a distinct name in the zip folder.
            Dim NomeFicheiro As String = keyNum & "SEPA.xml"
            Dim Ficheiro As String = pasta & "\" & NomeFicheiro

            Dim Erro As String = ""

            ' Processar ficheiro SEPADirect
            If DGT Then
                Erro = oServ.BuildXml_SEPA_DGT(NIFEscola, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, dValores(keyNum), Ficheiro, caminhoXSD, fileCount, Urgente, txtCodigoDGT.Text, txtNumero.Text)
            Else
                Erro = oServ.BuildXml_SEPA(NIFEscola, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, dValores(keyNum), Ficheiro, caminhoXSD, fileCount, Urgente)
            End If

            ' fileCount is the sequence number passed to SepaService and rises by one per file
            ' written.
            fileCount += 1
            If Trim(Erro) <> "" Then
                MyMsg.ProgressErrors(Erro)
                ' On the first failure the bad file is deleted and generation stops without a zip;
                ' files already written for earlier groups remain in the folder until the next
                ' split run clears it.
                If Dir(Ficheiro, FileAttribute.Normal) <> "" Then Kill(Ficheiro)
                Return
            End If
        Next

        ' Gera ficheiro Zip
        Dim myZip As New FastZip()
        Dim _NomeZip As String = "Bancos.Zip"

        ' Removing the folder name from the temporary path places the zip in the parent SEPA
        ' folder, the same place the download path below points to.
        Dim caminhoZip As String = Replace(pasta, "TMP_Ficheiros", "") & "\" & _NomeZip
        ' Deleting first guarantees CreateZip starts a fresh archive; File.Delete does not fail
        ' when the file is absent.
        File.Delete(caminhoZip)

        ' Recursive True with an empty filter puts every file of the temporary folder into the
        ' archive.
        myZip.CreateZip(caminhoZip, pasta, True, "")

        Dim ofrm As New JPrint() With {.Visible = False}
        Me.Controls.Add(ofrm)
        ofrm.Print(Caminho & "\" & _NomeZip, _NomeZip, DownloadContentType.Xml)

    End Sub

    ''' <summary>
    ''' Same flow as btGerarFicheiroSEPA_Click for the DGT variant, additionally requiring the DGT
    ''' code and file number that SepaService embeds in the XML.
    ''' </summary>
    Private Sub btGerarFicheiroSEPA_DGT_Click()
        ' valida preenchimento dos dados
        Dim sData As String = ""

        If Trim(txtReferenciaEscola.Text) = "" Then sData &= vbNewLine & "Não indicou a Referência da Escola"
        If Len(Trim(txtIban.Text)) < 25 Then sData &= vbNewLine & "IBAN da Escola inválido"
        If Len(Trim(txtBicSwift.Text)) < 4 Then sData &= vbNewLine & "BICSWIFT da Escola inválido"
        If Trim(txtCodigoDGT.Text) = "" Then sData &= vbNewLine & "Código inválido"
        If Trim(txtNumero.Text) = "" Then sData &= vbNewLine & "Número de ficheiro inválido"
        If String.IsNullOrEmpty(txtTotal.Text) Then sData &= vbNewLine & "Não escolheu nenhum registo."

        If Trim(sData) <> "" Then
            MyMsg.W(sData, "")
            Exit Sub
        End If

        ' validar dados
        Dim Total As Double = CDbl(txtTotal.Text)

        Dim Caminho As String = ""
        Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS SEPA"
        ' verifica directoria e cria caso não exista
        Utils.VerificaExisteDirectoriaECria(Caminho)

        Dim lValores As New List(Of DTOFornecedor)

        ' carrega dados
        For Each oRow As DataGridViewRow In DGRecibos.Rows
            If CBool(oRow.Cells(dgtUsar.Name).Value) Then
                Dim dtoFor As DTOFornecedor = oRow.Tag
                If Trim(dtoFor._IBAN).Length >= 25 Then
                    lValores.Add(dtoFor)
                End If
            End If
        Next

        If lValores.Count = 0 Then
            MyMsg.W("Não selecionou nenhum registo", "Validação de Dados")
            Exit Sub
        End If

        Dim PrefixoIBAN As String = Replace(Replace(Replace(txtIban.Text, ".", ""), "-", ""), ",", "")

        ' DGT is True in both branches, so even a split run produces DGT files.
        If Total > 500000 Then
            GeraFicheiroSEPA_Partido(Caminho, txtReferenciaEscola.Text, DTPData.Value.Date, txtIban.Text, txtBicSwift.Text, ApplicationHelper.GetFromApplication.EscolaNIF, lValores, False, True, True)
            Exit Sub
        Else
            GeraFicheiroSEPA(Caminho, txtReferenciaEscola.Text, DTPData.Value.Date, txtIban.Text, txtBicSwift.Text, ApplicationHelper.GetFromApplication.EscolaNIF, lValores, False, True)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Loads the documents for the month currently selected in cmbMes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Preenche()
    End Sub

    Private Sub lblFicheiroTxt_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblFicheiroTxt.LinkClicked
        ' Saving before generating keeps the typed bank fields even if validation then rejects the
        ' run.
        SaveInfo()
        btGerarFicheiro_Click()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        SaveInfo()
        btGerarFicheiroSEPA_Click()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        SaveInfo()
        btGerarFicheiroSEPA_DGT_Click()
    End Sub

    ''' <summary>
    ''' Copies all six bank and file fields from the form into the stored configuration, overwriting
    ''' the previous values, including the transfer date shown in DTPData.
    ''' </summary>
    Private Sub SaveInfo()
        Dim oConfiguracao As ProjectosFSE.Domain.DAL.Configuracao = ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Get()
        oConfiguracao.IBAN = txtIban.Text
        oConfiguracao.BICSWIFT = txtBicSwift.Text
        oConfiguracao.ReferenciaEscola = txtReferenciaEscola.Text
        oConfiguracao.DataParaTransferencia = DTPData.Value
        oConfiguracao.CodigoDGT = txtCodigoDGT.Text
        oConfiguracao.NumeroFicheiro = txtNumero.Text
        ProjectosFSE.Domain.Factorys.ConfiguracoesFactory.Save(oConfiguracao)

    End Sub

End Class
