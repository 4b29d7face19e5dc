' Builds extra expense documents for trainers whose hourly cost changed in a given month.
' CarregaDocumentosDoProjecto must run first, because it stores the project ID and the project's
' saved documents. DaDocumentosJaGuardados then compares those saved documents with freshly
' recalculated ones. For each saved document of the month whose recalculated hourly cost differs
' and whose imputed total rose, it fills a new document for the increase. That document takes
' values from salary rows, from a matched or newly created supplier, and from the month's payment
' date. All new documents are batch-saved and returned.
Imports ProjectosFSE.Dto
Imports MilaLia.Core.Extensions.Collections

Namespace DAL
Public Class DetetarDiferencaEntreDocumentos
    Private sDoc As New BDConnFunctionsDocFormador
    Private sPessoal As New InovarServices.Pessoal.FSEService
    ''' <summary>
    ''' Saved documents of the project, set only by CarregaDocumentosDoProjecto and filtered by
    ''' month in DaDocumentosJaGuardados.
    ''' </summary>
    Private allDocs As List(Of DTODocumentosFormador)
    Private _idProj As Integer

    Public Sub CarregaDocumentosDoProjecto(ByVal idProj As Integer)
        _idProj = idProj
        allDocs = sDoc.CarregarDocumentosDoProjecto(idProj)
    End Sub

    Public Function DaDocumentosJaGuardados(mes As Integer, ano As Integer, idMedida As Integer, idMeff As Integer, sincHorasNaoLectivas As Boolean) As List(Of Documento)

        ' The recalculated documents are what the saved ones are compared against. Their distinct
        ' professor IDs decide which trainers are loaded.
        Dim docs = sDoc.RecalcularDocumentosBase(_idProj, mes, ano, idMedida, sincHorasNaoLectivas)
        Dim profIDs = docs.Distinct("IDProfessor")
        Dim profs = (New FormadorCollection).Where(Formador.Columns.Pk_Formador, SubSonic.Comparison.In, profIDs).Load.GetList
        Dim profNifs = profs.Distinct(Formador.Columns.NIF)
        Dim forns = (New FornecedorCollection).Load.GetList
        ' The second salary lookup uses a code chosen by year: 242 before 2017, 243 for 2017 to
        ' 2020, and 0 from 2021.
        Dim rubricaCodigo As Integer = 242
        If ano >= 2017 Then rubricaCodigo = 243
        If ano >= 2021 Then rubricaCodigo = 0
        Dim naoLectivas = sPessoal.DaVencimentosInovarPessoal(profNifs, mes, ano, 111, True)
        Dim outras = sPessoal.DaVencimentosInovarPessoal(profNifs, mes, ano, rubricaCodigo, True)

        ' After merging, one table holds the rows of both lookups, so the search by tax number
        ' below covers both.
        naoLectivas.Merge(outras)
        Dim fMesAno = DB.Select.From(MesesImputacao.Schema).Where(MesesImputacao.Columns.NumeracaoMes).IsEqualTo(mes).And(MesesImputacao.Columns.Fk_Projecto).IsEqualTo(_idProj).ExecuteAsCollection(Of MesesImputacaoCollection).FirstOrDefault
        ' If the project has no imputation month for this month number, or that month has no
        ' salary record for the year, the result is empty and nothing is saved.
        If fMesAno Is Nothing Then Return New List(Of Documento)
        Dim refMes As VencimentosFormador = DB.Select.From(VencimentosFormador.Schema).Where(VencimentosFormador.Columns.Ano).IsEqualTo(ano).And(VencimentosFormador.Columns.Fk_Mes).IsEqualTo(fMesAno.Pk_Mes).ExecuteAsCollection(Of VencimentosFormadorCollection).FirstOrDefault
        Dim difs As New DocumentoCollection
        If refMes Is Nothing Then Return New List(Of Documento)
        For Each doc In allDocs.FindAll(Function(x) x.Ano = ano And x.NumMes = mes)
            Dim prof = profs.Find(Function(x) x.Pk_Formador = doc.IDProfessor)
            Dim docCalc = docs.Find(Function(x) x.IDProfessor = doc.IDProfessor And x.NumMes = mes And x.Ano = ano)
            If docCalc Is Nothing Then
            ElseIf docCalc.CustoHoraPOPH <> doc.CustoHoraPOPH Then
                Dim difImp = docCalc.TotalImputado - doc.TotalImputado
                ' Only an increase produces a document. For example, a recalculated total of 800
                ' against a saved 750 gives 50, while an equal or lower total is skipped.
                If difImp <= 0 Then
                    Continue For
                End If
                ' The supplier is matched by tax number, then by exact name. If neither matches, a
                ' supplier is saved from the trainer's data.
                Dim forn = forns.Find(Function(x) x.NIF = prof.NIF)
                If forn Is Nothing Then forn = forns.Find(Function(x) x.Designacao = prof.Nome)
                If forn Is Nothing Then
                    Dim f2 As New Fornecedor
                    f2.NIF = prof.NIF
                    f2.Designacao = prof.Nome
                    f2.Save()
                    forn = f2
                End If

                Dim namFatura = "FV "
                Dim contaContab = ""
                Dim scustoStr As RubricaEstruturaCustos
                ' Type "P" selects cost structure 9, and any other type selects 11.
                Dim codCusto As Integer = If(doc.Tipo = "P", 9, 11)
                scustoStr = New RubricaEstruturaCustos(codCusto)

                Dim contabs = naoLectivas.Select("CF = " + prof.NIF)
                ' The first matching salary row supplies the sheet number appended to "FV " and
                ' the accounting classification. With no match, the number stays "FV " and the
                ' account stays empty.
                If contabs.Length > 0 Then
                    namFatura += CStr(contabs(0)("NumeroFolha"))
                    contaContab = contabs(0)("ClassificacaoEcon")
                End If
                Dim per As Double

                Dim sDoc As New Documento
                sDoc.NumeroDocGeral = namFatura
                sDoc.NumeroDocDespesa = namFatura
                sDoc.NumeroDocPagamento = namFatura
                sDoc.NumeroContaContabGeral = contaContab
                sDoc.Fk_SubRubrica = scustoStr.Pk_RubricaEstruturaCustos
                sDoc.Fk_Fornecedor = forn.Pk_Fornecedor
                sDoc.DescricaoDespesa = ""
                sDoc.ValorImputado = difImp
                ' The rate is the increase as a percentage of the saved salary. For example, 50
                ' over 1000 gives 5.00. A zero salary gives a rate of 0.
                per = difImp * 100 / doc.Vencimento
                If doc.Vencimento = 0 Then per = 0
                sDoc.TaxaImputacao = Math.Round(per, 2)
                sDoc.ValorDocumento = doc.Vencimento
                sDoc.TipoDocPagamento = 3
                sDoc.TipoDocDespesa = 6
                sDoc.NIPCFornecedor = prof.NIF
                sDoc.Fk_MEFF = idMeff
                sDoc.Fk_Projecto = _idProj

                sDoc.DataDocGeral = refMes.DataPagamento
                sDoc.DataDocDespesa = refMes.DataPagamento
                sDoc.DataDocPagamento = refMes.DataPagamento
                difs.Add(sDoc)
            End If
        Next
        difs.BatchSave("Diferencas")
        Return difs.ToList
    End Function

End Class
End Namespace
