' Data access for a project's expense documents. It reads the IAS value for each year, loads
' documents, MEFF entries and cost sub-rubrics, deletes documents and their dependent rows, and
' stores suppliers and attached files. The Formando view rows are built in two stages. A private
' helper runs one raw SQL query for each of the six Formando detail tables and tags every row with
' its TipoDocumento. The public method then bulk-loads documents, actions, action links, Formando
' rows and sub-rubrics, and matches the detail rows against those lists in memory. Deletion
' removes the Especie rows first, then writes a log entry, then removes the detail, imputation and
' DocumentoFormadorEventual rows, and removes the Documento row last.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports SubSonic
Imports System.ServiceModel
Imports System.Web
Imports System.Web.Security
Imports System.Web.Profile
Imports System.Web.Configuration
Imports InovarDal
Imports InovarDal.DALIMAGENS
Imports System.Linq
Imports MilaLia.Core
Imports MilaLia.Core.[Shared]
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.Dto

Namespace DAL
''' <summary>
''' The class has no fields, so each call works only through the SubSonic records and queries it
''' creates, and one instance can serve any number of calls.
''' </summary>
Public Class DocumentosServices
    ''' <summary>
    ''' Returns the IAS value for a year. The first request for a missing year creates that year's
    ''' row. Any year before 2000 returns 0 without touching the database.
    ''' </summary>
    Public Shared Function GetIAS(ByVal ano As Integer) As Double
        If ano < 2000 Then
            Return 0
        End If
        ' Loads the row whose Ano column equals the year. IsNew stays true when no such row
        ' exists.
        Dim IASTable As New IAS(IAS.Columns.Ano, ano)
        If IASTable.IsNew Then
            'Inserir o IAS para este ano, se não existir 
            IASTable.Ano = ano
            'Buscar o valor do ano anterior
            IASTable.ValorIAS = New IAS(IAS.Columns.Ano, ano - 1).ValorIAS
            ' Once saved, later calls for this year take the plain lookup path and return the
            ' stored value.
            IASTable.Save()
            Return IASTable.ValorIAS
        End If
        Return IASTable.ValorIAS
    End Function


    ''' <summary>
    ''' Loads the document by primary key. A key with no row gives a record whose IsNew is true
    ''' rather than Nothing.
    ''' </summary>
    Public Function GetDocumentoPorPk(ByVal PkDoc As Integer) As Documento
        Return New Documento(PkDoc)
    End Function

    ''' <summary>
    ''' Returns every MEFF row of the project. A project with none gives an empty collection.
    ''' </summary>
    Public Function GetMEFFsDoProjecto(ByVal Pk_Projecto As Integer) As MEFFCollection
        Dim lMEFF As New MEFFCollection
        lMEFF.Where(MEFF.Columns.Fk_Projecto, Pk_Projecto).Load()
        Return lMEFF
    End Function

    Public Function GetDocumentosDoProjecto(ByVal Pk_Projecto As Integer) As DocumentoCollection
        Dim lDocs As New DocumentoCollection
        lDocs.Where(Documento.Columns.Fk_Projecto, Pk_Projecto).Load()
        Return lDocs
    End Function

    ''' <summary>
    ''' The order of the ids in the list is ignored. Results come sorted by DataDocDespesa
    ''' descending, and NumeroDocGeral (also descending) breaks ties between documents with the same
    ''' date.
    ''' </summary>
    Public Function GetDocumentosById(ByVal lId As List(Of Integer)) As DocumentoCollection
        Return DB.Select.From(Documento.Schema).Where(Documento.Columns.Pk_Documento).In(lId).OrderDesc(Documento.Columns.DataDocDespesa, Documento.Columns.NumeroDocGeral).ExecuteAsCollection(Of DocumentoCollection)
    End Function

    ''' <summary>
    ''' Filters on both the MEFF and the project, so a MEFF key that belongs to another project
    ''' returns an empty collection. The ordering is the same as in GetDocumentosById.
    ''' </summary>
    Public Function GetDocumentosDoMEFF(ByVal Pk_proj As Integer, ByVal MeffSelecionada As Integer) As DocumentoCollection
        Return DB.Select.From(Documento.Schema).Where(Documento.Columns.Fk_MEFF).IsEqualTo(MeffSelecionada).And(Documento.Columns.Fk_Projecto).IsEqualTo(Pk_proj).OrderDesc(Documento.Columns.DataDocDespesa, Documento.Columns.NumeroDocGeral).ExecuteAsCollection(Of DocumentoCollection)
    End Function

    Public Function GetRubricasDoProjecto(ByVal Pk_Projecto As Integer) As RubricaEstruturaCustosCollection
        ' Works in two steps. This step keeps only the project's summary rows whose EmUso is not 0
        ' and reduces them to their distinct Fk_RubricaEstruturaCustos values, so a sub-rubric
        ' used by several summary rows appears once.
        Dim lIdSubRubricas = DB.Select.From(ResumoMontantesRubrica.Schema).Where(ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(Pk_Projecto).And(ResumoMontantesRubrica.Columns.EmUso).IsNotEqualTo(0).ExecuteAsCollection(Of ResumoMontantesRubricaCollection).Distinct(ResumoMontantesRubrica.Columns.Fk_RubricaEstruturaCustos)
        ' This step loads the RubricaEstruturaCustos rows whose keys are in that set. If no
        ' summary row is in use, the IN list is empty.
        Return DB.Select.From(RubricaEstruturaCustos.Schema).Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos).In(lIdSubRubricas).ExecuteAsCollection(Of RubricaEstruturaCustosCollection)
    End Function

    ''' <summary>
    ''' Builds one view for each Formando detail row attached to the given general documents. Detail
    ''' rows, documents, the project's actions and their Formando links, Formando names and the
    ''' project's sub-rubrics are each loaded in a single query up front. Each detail row is then
    ''' resolved in memory; only its MEFF is read per row.
    ''' </summary>
    Public Function GetDocumentosFormando(ByVal lIdDocumentosGeral As List(Of Integer), ByVal pkProjeto As Integer) As List(Of DocumentosFormandosView)
        Dim lDocsFormandos = GetDTODadosDocumentoFormandosByIds(lIdDocumentosGeral)
        ' Documents are fetched by the Fk_Documento values found in the detail rows. A requested
        ' id that has no detail row in any of the six tables therefore produces no view.
        Dim lDocs = New DocumentoCollection().Where(Documento.Columns.Pk_Documento, Comparison.In, lDocsFormandos.Select(Function(x) x.Fk_Documento).ToList()).Load().ToList()
        Dim lIdFormandos = lDocsFormandos.Select(Function(x) x.Fk_Formando).ToList()
        Dim lAccoes = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, pkProjeto).Load().ToList
        ' Links are limited to actions of this project, so a Formando enrolled only in another
        ' project's action gets an empty turma and pkAccao 0.
        Dim lFormandoEmAccao = DB.Select.From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(lAccoes.Select(Function(x) x.Pk_Accao).ToList()).And(FormandoEmAccao.Columns.Fk_Formando).In(lIdFormandos).ExecuteAsCollection(Of FormandoEmAccaoCollection).ToList()
        Dim lFormandos = New FormandoCollection().Where(Formando.Columns.Pk_FormandoFSE, Comparison.In, lIdFormandos).Load().ToList()


        ' Unlike GetRubricasDoProjecto, this query has no EmUso filter. Every sub-rubric named in
        ' the project's summary rows is therefore available for the description lookup, including
        ' ones not marked in use.
        Dim lIdSubRubricas = New ResumoMontantesRubricaCollection().Where(ResumoMontantesRubrica.Columns.Fk_Projecto, pkProjeto).Load().Distinct(ResumoMontantesRubrica.Columns.Fk_RubricaEstruturaCustos)
        Dim lSubRubricas = New RubricaEstruturaCustosCollection().Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos, Comparison.In, lIdSubRubricas).Load().ToList()

        Dim lFormandos_ = New List(Of DocumentosFormandosView)
        ' One general document can have detail rows in several tables, for example one transport
        ' row and one food row. It then yields two views that share the document data but differ
        ' in TipoDocumento and detail key.
        For Each docFormando In lDocsFormandos
            Dim intIdDocumento = docFormando.Fk_Documento
            Dim docGeral = lDocs.Find(Function(x) x.Pk_Documento = intIdDocumento)
            ' This issues one MEFF query per detail row, keyed by the Fk_MEFF column returned by
            ' the raw SQL.
            Dim id_MEFF = New MEFF(MEFF.Columns.Pk_MEFF, docFormando.Fk_MEFF)
            Dim idFormando As Integer = docFormando.Fk_Formando
            Dim formandoEncontrado = lFormandos.Find(Function(c) c.Pk_FormandoFSE = idFormando)
            Dim nomeFormando As String = ""
            If Not (formandoEncontrado Is Nothing) Then
                nomeFormando = formandoEncontrado.Nome
            End If
            ' The description joins the sub-rubric's Rubrica and Designacao with " - ". A Rubrica
            ' of "A" and a Designacao of "B" give "A - B".
            Dim descSubRubrica = lSubRubricas.Find(Function(r) r.Pk_RubricaEstruturaCustos = docGeral.Fk_SubRubrica)
            Dim descricaoSubRubrica As String = descSubRubrica.Rubrica & " - " & descSubRubrica.Designacao
            ' Find returns the first link in load order. A Formando linked to several actions of
            ' the project is shown with only that first action.
            Dim formandoNaAccao = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
            Dim nomeTurma As String = ""
            Dim pkAccao As Integer = 0
            If Not (formandoNaAccao Is Nothing) Then
                Dim accaoFormando = lAccoes.Find(Function(a) a.Pk_Accao = formandoNaAccao.Fk_Accao)
                nomeTurma = accaoFormando.DesignacaoTurma
                pkAccao = accaoFormando.Pk_Accao
            End If

            Dim idDocFormando As Integer = docFormando.Pk_DocumentoFormando

            ' This branch runs only when no action was resolved above. Bolsa, Material and
            ' OutrosEncargos rows match no case in the Select and keep the empty turma and pkAccao
            ' 0.
            If nomeTurma = "" Then
                Select Case docFormando.TipoDocumento
                    Case TipoDocumento.Transportes
                        Dim formandoEmAccao_ = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
                        If formandoEmAccao_ Is Nothing Then Exit Select
                        Dim accao_ = lAccoes.Find(Function(c) c.Pk_Accao = formandoEmAccao_.Fk_Accao)
                        nomeTurma = accao_.DesignacaoTurma
                        pkAccao = accao_.Pk_Accao
                    Case TipoDocumento.Alimentacao
                        Dim lFormandoEmAccao_ = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
                        If lFormandoEmAccao_ Is Nothing Then Exit Select
                        Dim accao_ = lAccoes.Find(Function(c) c.Pk_Accao = lFormandoEmAccao_.Fk_Accao)
                        nomeTurma = accao_.DesignacaoTurma
                        pkAccao = accao_.Pk_Accao
                    Case TipoDocumento.Alojamento
                        Dim lFormandoEmAccao_ = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
                        If lFormandoEmAccao_ Is Nothing Then Exit Select
                        Dim accao_ = lAccoes.Find(Function(c) c.Pk_Accao = lFormandoEmAccao_.Fk_Accao)
                        nomeTurma = accao_.DesignacaoTurma
                        pkAccao = accao_.Pk_Accao
                End Select

            End If
            Dim dataPagamento As String = ""
            ' The payment date is optional. Without one the view gets an empty string; with one it
            ' gets the short date in the current culture's format.
            If docGeral.DataDocPagamentoHasValue Then
                dataPagamento = docGeral.DataDocPagamento.ToShortDateString
            End If

            ' Arguments are positional and must follow the DocumentosFormandosView constructor's
            ' order. The detail row's key comes first, and the general document's key comes second
            ' to last, just before the kind.
            Dim docForm As New DocumentosFormandosView(idDocFormando, dataPagamento, docGeral.NumeroDocGeral, idFormando, nomeFormando, pkAccao, nomeTurma, docGeral.Fk_SubRubrica, descricaoSubRubrica, docGeral.ValorDocumento, docGeral.ValorImputado, id_MEFF.Pk_MEFF, id_MEFF.Designacao, docFormando.Fk_Documento, docFormando.TipoDocumento)
            lFormandos_.Add(docForm)
        Next
        Return lFormandos_
    End Function


    ''' <summary>
    ''' Gathers the detail rows of all six kinds for the given general document keys. It runs one
    ''' query per detail table from a shared template and tags each result with the matching
    ''' TipoDocumento.
    ''' </summary>
    Private Function GetDTODadosDocumentoFormandosByIds(ByVal lIdDocumento As List(Of Integer)) As List(Of DocumentoFormandoDadosGeraisView)
        Dim listaDTO As New List(Of DocumentoFormandoDadosGeraisView)
        ' In the template, {0} is the detail table's key column, {1} is the detail table and {2}
        ' is the comma-separated list of document keys. The join returns only documents that have
        ' a row in that detail table.
        Dim SQL As String = "SELECT {0}, Fk_Formando, Fk_Documento, Fk_MEFF FROM Documento JOIN {1} ON PK_Documento = FK_Documento WHERE PK_Documento IN ({2})"
        ' The key list is written straight into the SQL text as comma-separated values inside IN
        ' (...). It must therefore hold at least one key for the statement to be valid.
        Dim dtTransportes = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoTransportes", "DocumentoFormandoTransportes", lIdDocumento.ToCsv()))
        Dim dtFormandoBolsa = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoBolsa", "DocumentoFormandoBolsa", lIdDocumento.ToCsv()))
        Dim dtFormandoAlimentacao = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoAlimentacao", "DocumentoFormandoAlimentacao", lIdDocumento.ToCsv()))
        Dim dtFormandoAlojamento = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoAlojamento", "DocumentoFormandoAlojamento", lIdDocumento.ToCsv()))
        Dim dtFormandoMaterial = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoMaterialEstudo", "DocumentoFormandoMaterialEstudo", lIdDocumento.ToCsv()))
        Dim dtFormandoOutro = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoOutro", "DocumentoFormandoOutro", lIdDocumento.ToCsv()))

        ' Rows are appended one kind at a time in this order. That is the order in which the views
        ' come out of the public builders that loop over this list.
        For Each row As DataRow In dtTransportes.Rows
            listaDTO.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoTransportes"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Transportes, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoBolsa.Rows
            listaDTO.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoBolsa"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Bolsa, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoAlimentacao.Rows
            listaDTO.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoAlimentacao"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Alimentacao, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoAlojamento.Rows
            listaDTO.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoAlojamento"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Alojamento, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoMaterial.Rows
            listaDTO.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoMaterialEstudo"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Material, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoOutro.Rows
            ' The OutrosEncargos key is read through the Try extension with a default of 0. The
            ' other five kinds read their key column by direct indexing.
            listaDTO.Add(New DocumentoFormandoDadosGeraisView(row.Try(DocumentoFormandoOutro.Columns.Pk_DocumentoFormandoOutro, 0), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.OutrosEncargos, row("Fk_MEFF")))
        Next


        Return listaDTO
    End Function

    ''' <summary>
    ''' Builds the view for a single general document without bulk loading. Each of the six detail
    ''' tables is probed by Fk_Documento, and the Formando, sub-rubric and project action are each
    ''' read with their own query.
    ''' </summary>
    Public Function GetDocumentosFormandoByIdDocGeral(ByVal idDocGeral As Integer, ByVal idProj As Integer) As DocumentosFormandosView
        Dim id_Doc As New Documento(idDocGeral)

        Dim docFormandoTransportes As New DocumentoFormandoTransportes(DocumentoFormandoTransportes.Columns.Fk_Documento, idDocGeral)
        Dim docFormandoAlimentacao As New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, idDocGeral)
        Dim docFormandoBolsa As New DocumentoFormandoBolsa(DocumentoFormandoBolsa.Columns.Fk_Documento, idDocGeral)
        Dim docFormandoMaterial As New DocumentoFormandoMaterialEstudo(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, idDocGeral)
        Dim docFormandoAlojamento As New DocumentoFormandoAlojamento(DocumentoFormandoAlojamento.Columns.Fk_Documento, idDocGeral)
        Dim docFormandoOutro As New DocumentoFormandoOutro(DocumentoFormandoOutro.Columns.Fk_Documento, idDocGeral)
        ' Here the MEFF comes from the general document, whereas the bulk builders take Fk_MEFF
        ' from the raw SQL rows.
        Dim id_MEFF As New MEFF(MEFF.Columns.Pk_MEFF, id_Doc.Fk_MEFF)

        Dim idFormando As Integer = 0

        ' This is the kind reported when the document has no row in any detail table. In that case
        ' idFormando and idDocFormando stay 0.
        Dim tipoDoc As TipoDocumento = TipoDocumento.Alimentacao

        Dim idDocFormando As Integer = 0
        ' The checks run in a fixed order and each match overwrites the previous one. If rows
        ' exist in several detail tables, the last match wins, in this precedence: Alojamento,
        ' then Material, Bolsa, Alimentacao, Transportes and finally OutrosEncargos.
        If Not docFormandoOutro.IsNew Then
            tipoDoc = TipoDocumento.OutrosEncargos
            idFormando = docFormandoOutro.Fk_Formando
            idDocFormando = docFormandoOutro.Pk_DocumentoFormandoOutro
        End If

        If Not docFormandoTransportes.IsNew Then
            tipoDoc = TipoDocumento.Transportes
            idFormando = docFormandoTransportes.Fk_Formando
            idDocFormando = docFormandoTransportes.Pk_DocumentoFormandoTransportes
        End If

        If Not docFormandoAlimentacao.IsNew Then
            tipoDoc = TipoDocumento.Alimentacao
            idFormando = docFormandoAlimentacao.Fk_Formando
            idDocFormando = docFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao
        End If

        If Not docFormandoBolsa.IsNew Then
            tipoDoc = TipoDocumento.Bolsa
            idFormando = docFormandoBolsa.Fk_Formando
            idDocFormando = docFormandoBolsa.Pk_DocumentoFormandoBolsa
        End If

        If Not docFormandoMaterial.IsNew Then
            tipoDoc = TipoDocumento.Material
            idFormando = docFormandoMaterial.Fk_Formando
            idDocFormando = docFormandoMaterial.Pk_DocumentoFormandoMaterialEstudo
        End If

        If Not docFormandoAlojamento.IsNew Then
            tipoDoc = TipoDocumento.Alojamento
            idFormando = docFormandoAlojamento.Fk_Formando
            idDocFormando = docFormandoAlojamento.Pk_DocumentoFormandoAlojamento
        End If

        ' The Formando is loaded by key. An idFormando of 0 gives a record with no database row
        ' behind it.
        Dim id_Formando = New Formando(idFormando)
        Dim nomeFormando As String = ""
        If Not id_Formando Is Nothing Then
            nomeFormando = id_Formando.Nome
        End If

        ' The sub-rubric is looked up by the document's own Fk_SubRubrica, with no restriction to
        ' the project's summary rows as in the bulk builders.
        Dim sub_Rubrica = New RubricaEstruturaCustos(id_Doc.Fk_SubRubrica)
        Dim desc_SubRubrica As String = sub_Rubrica.Rubrica & " - " & sub_Rubrica.Designacao

        ' Joins actions to this Formando's links and keeps only actions of the given project. When
        ' there are several matches, the first one returned is used.
        Dim lAccoesFormando = DB.Select.From(Accao.Schema).InnerJoin(FormandoEmAccao.Fk_AccaoColumn, Accao.Pk_AccaoColumn).Where(FormandoEmAccao.Columns.Fk_Formando).IsEqualTo(idFormando).And(Accao.Columns.Fk_Projecto).IsEqualTo(idProj).ExecuteAsCollection(Of AccaoCollection)
        Dim nomeTurma As String = ""
        Dim pkAccao As Integer = 0
        If lAccoesFormando.Any Then
            Dim accao1 = lAccoesFormando.First
            nomeTurma = accao1.DesignacaoTurma
            pkAccao = accao1.Pk_Accao
        End If

        Dim dataPagamento As String = ""
        ' Uses the current culture's short date, as GetDocumentosFormando does.
        ' GetDocumentosFormandoDoProjecto uses a zero-padded day-month-year extension instead.
        If id_Doc.DataDocPagamentoHasValue Then
            dataPagamento = id_Doc.DataDocPagamento.ToShortDateString
        End If

        Dim docForm As New DocumentosFormandosView(idDocFormando, dataPagamento, id_Doc.NumeroDocGeral, idFormando, nomeFormando, pkAccao, nomeTurma, id_Doc.Fk_SubRubrica, desc_SubRubrica, id_Doc.ValorDocumento, id_Doc.ValorImputado, id_MEFF.Pk_MEFF, id_MEFF.Designacao, id_Doc.Pk_Documento, tipoDoc)

        Return docForm
    End Function


    ''' <summary>
    ''' Performs the same in-memory matching as GetDocumentosFormando, with two differences. Detail
    ''' rows are selected by every MEFF of the project rather than by document keys, and Formando
    ''' rows are loaded through the links of the project's actions.
    ''' </summary>
    Public Function GetDocumentosFormandoDoProjecto(ByVal Pk_projecto As Integer) As List(Of Dto.DocumentosFormandosView)
        Dim lMEFFs = New MEFFCollection().Where(MEFF.Columns.Fk_Projecto, Pk_projecto).Load()
        Dim lIdMEFFs = lMEFFs.Distinct(MEFF.Columns.Pk_MEFF).ToList()
        ' A project without MEFF rows returns an empty list early. This also keeps the IN clauses
        ' below from being built with no keys.
        If lIdMEFFs.Count = 0 Then Return New List(Of DocumentosFormandosView)
        Dim lDocsFormandos = GetDTODadosDocumentoFormandos(lIdMEFFs)
        ' Documents are selected by the same MEFF keys that drive the detail query, so the lookup
        ' below searches only this project's MEFF documents.
        Dim lDocs = DB.Select.From(Documento.Schema).Where(Documento.Columns.Fk_MEFF).In(lIdMEFFs).ExecuteAsCollection(Of DocumentoCollection).ToList()
        Dim lAccoes = New AccaoCollection().Where(Accao.Columns.Fk_Projecto, Pk_projecto).Load().ToList
        Dim lIdAccao As IEnumerable(Of Integer) = lAccoes.Distinct(Accao.Columns.Pk_Accao)
        ' Loads the links of all the project's actions. They supply both the turma lookup and the
        ' set of Formando keys loaded next.
        Dim lFormandoEmAccao = DB.Select.From(FormandoEmAccao.Schema).Where(FormandoEmAccao.Columns.Fk_Accao).In(lIdAccao).ExecuteAsCollection(Of FormandoEmAccaoCollection).ToList()
        Dim lIdFormandos = lFormandoEmAccao.Distinct(FormandoEmAccao.Columns.Fk_Formando)
        ' Only Formando rows enrolled in one of the project's actions are loaded. A detail row for
        ' any other Formando gets an empty name.
        Dim lFormandos = DB.Select.From(Formando.Schema).Where(Formando.Columns.Pk_FormandoFSE).In(lIdFormandos).ExecuteAsCollection(Of FormandoCollection).ToList()

        Dim lIdSubRubricas = New ResumoMontantesRubricaCollection().Where(ResumoMontantesRubrica.Columns.Fk_Projecto, Pk_projecto).Load().Distinct(ResumoMontantesRubrica.Columns.Fk_RubricaEstruturaCustos)

        Dim lSubRubricas = DB.Select.From(RubricaEstruturaCustos.Schema).Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos).In(lIdSubRubricas).ExecuteAsCollection(Of RubricaEstruturaCustosCollection).ToList()


        Dim lFormandos_ = New List(Of DocumentosFormandosView)
        For Each docFormando As Dto.DocumentoFormandoDadosGeraisView In lDocsFormandos
            Dim intIdDocumento = docFormando.Fk_Documento
            Dim docGeral = lDocs.Find(Function(x) x.Pk_Documento = intIdDocumento)

            Dim id_MEFF = New MEFF(MEFF.Columns.Pk_MEFF, docFormando.Fk_MEFF)
            Dim idFormando As Integer = docFormando.Fk_Formando
            Dim formandoEncontrado = lFormandos.Find(Function(c) c.Pk_FormandoFSE = idFormando)
            Dim nomeFormando As String = ""
            If Not (formandoEncontrado Is Nothing) Then
                nomeFormando = formandoEncontrado.Nome
            End If
            Dim descSubRubrica = lSubRubricas.Find(Function(r) r.Pk_RubricaEstruturaCustos = docGeral.Fk_SubRubrica)
            Dim descricaoSubRubrica As String = descSubRubrica.Rubrica & " - " & descSubRubrica.Designacao
            Dim formandoNaAccao = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
            Dim nomeTurma As String = ""
            Dim pkAccao As Integer = 0
            If Not (formandoNaAccao Is Nothing) Then
                Dim accaoFormando = lAccoes.Find(Function(a) a.Pk_Accao = formandoNaAccao.Fk_Accao)
                nomeTurma = accaoFormando.DesignacaoTurma
                pkAccao = accaoFormando.Pk_Accao
            End If

            Dim idDocFormando As Integer = docFormando.Pk_DocumentoFormando

            If nomeTurma = "" Then
                Select Case docFormando.TipoDocumento
                    Case TipoDocumento.Transportes
                        Dim formandoEmAccao_ = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
                        If formandoEmAccao_ Is Nothing Then Exit Select
                        Dim accao_ = lAccoes.Find(Function(c) c.Pk_Accao = formandoEmAccao_.Fk_Accao)
                        nomeTurma = accao_.DesignacaoTurma
                        pkAccao = accao_.Pk_Accao
                    Case TipoDocumento.Alimentacao
                        Dim lFormandoEmAccao_ = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
                        If lFormandoEmAccao_ Is Nothing Then Exit Select
                        Dim accao_ = lAccoes.Find(Function(c) c.Pk_Accao = lFormandoEmAccao_.Fk_Accao)
                        nomeTurma = accao_.DesignacaoTurma
                        pkAccao = accao_.Pk_Accao
                    Case TipoDocumento.Alojamento
                        Dim lFormandoEmAccao_ = lFormandoEmAccao.Find(Function(f) f.Fk_Formando = idFormando)
                        If lFormandoEmAccao_ Is Nothing Then Exit Select
                        Dim accao_ = lAccoes.Find(Function(c) c.Pk_Accao = lFormandoEmAccao_.Fk_Accao)
                        nomeTurma = accao_.DesignacaoTurma
                        pkAccao = accao_.Pk_Accao
                End Select

            End If

            Dim dataPagamento As String = ""
            If docGeral.DataDocPagamentoHasValue Then
                ' Formats the date with the zero-padded day-month-year extension, not the culture
                ' short date used by the other two view builders.
                dataPagamento = docGeral.DataDocPagamento.To_ddmmyyyy_ZeroPadded
            End If

            Dim docForm As New DocumentosFormandosView(idDocFormando, dataPagamento, docGeral.NumeroDocGeral, idFormando, nomeFormando, pkAccao, nomeTurma, docGeral.Fk_SubRubrica, descricaoSubRubrica, docGeral.ValorDocumento, docGeral.ValorImputado, id_MEFF.Pk_MEFF, id_MEFF.Designacao, docFormando.Fk_Documento, docFormando.TipoDocumento)
            lFormandos_.Add(docForm)


        Next
        Return lFormandos_
    End Function


    ''' <summary>
    ''' Mirrors GetDTODadosDocumentoFormandosByIds but filters on FK_MEFF instead of PK_Documento.
    ''' It uses the same template with one query per table, the same kind order and the same
    ''' tagging.
    ''' </summary>
    Private Function GetDTODadosDocumentoFormandos(ByVal listaMEFFs As List(Of Integer)) As List(Of DocumentoFormandoDadosGeraisView)
        Dim lista As New List(Of DocumentoFormandoDadosGeraisView)
        Dim SQL As String = "SELECT {0}, Fk_Formando, Fk_Documento, Fk_MEFF FROM Documento JOIN {1} ON PK_Documento = FK_Documento WHERE FK_MEFF IN ({2})"
        ' The MEFF keys are written into the SQL text as comma-separated values, so the list must
        ' not be empty. GetDocumentosFormandoDoProjecto checks this before calling.
        Dim dtTransportes = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoTransportes", "DocumentoFormandoTransportes", listaMEFFs.ToCsv()))
        Dim dtFormandoBolsa = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoBolsa", "DocumentoFormandoBolsa", listaMEFFs.ToCsv()))
        Dim dtFormandoAlimentacao = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoAlimentacao", "DocumentoFormandoAlimentacao", listaMEFFs.ToCsv()))
        Dim dtFormandoAlojamento = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoAlojamento", "DocumentoFormandoAlojamento", listaMEFFs.ToCsv()))
        Dim dtFormandoMaterial = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoMaterialEstudo", "DocumentoFormandoMaterialEstudo", listaMEFFs.ToCsv()))
        Dim dtFormandoOutro = MilaLia.Core.SQL.Q(BdItem.ProjectosFSE, SQL.FormatWith("Pk_DocumentoFormandoOutro", "DocumentoFormandoOutro", listaMEFFs.ToCsv()))

        For Each row As DataRow In dtTransportes.Rows
            lista.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoTransportes"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Transportes, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoBolsa.Rows
            lista.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoBolsa"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Bolsa, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoAlimentacao.Rows
            lista.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoAlimentacao"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Alimentacao, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoAlojamento.Rows
            lista.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoAlojamento"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Alojamento, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoMaterial.Rows
            lista.Add(New DocumentoFormandoDadosGeraisView(row("Pk_DocumentoFormandoMaterialEstudo"), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.Material, row("Fk_MEFF")))
        Next
        For Each row As DataRow In dtFormandoOutro.Rows
            lista.Add(New DocumentoFormandoDadosGeraisView(row.Try(DocumentoFormandoOutro.Columns.Pk_DocumentoFormandoOutro, 0), row("Fk_Formando"), row("Fk_Documento"), TipoDocumento.OutrosEncargos, row("Fk_MEFF")))
        Next

        Return lista
    End Function


    ''' <summary>
    ''' Removes a general document and the rows that depend on it. The Especie rows are removed
    ''' first, then the log entry is written, then the detail, imputation and
    ''' DocumentoFormadorEventual rows, and the Documento row last.
    ''' </summary>
    Public Sub DeleteDocumento(ByVal Pk_Documento As Integer, ByVal utilizador As String)
        Dim docFormandoAlimentacao As New DocumentoFormandoAlimentacao(DocumentoFormandoAlimentacao.Columns.Fk_Documento, Pk_Documento)
        ' Especie rows reference the detail row's own key, not the document, so the food detail
        ' record is loaded to obtain that key before the detail row itself is deleted below.
        If Not docFormandoAlimentacao Is Nothing Then ActiveRecord(Of DocumentoFormandoAlimentacaoEspecie).Delete(DocumentoFormandoAlimentacaoEspecie.Columns.Fk_DocumentoFormandoAlimentacao, docFormandoAlimentacao.Pk_DocumentoFormandoAlimentacao)

        Dim docFormandoTransportes As New DocumentoFormandoTransportes(DocumentoFormandoTransportes.Columns.Fk_Documento, Pk_Documento)
        ' The transport Especie rows are keyed by Fk_DocumentoFormandoTransporte, which holds the
        ' transport detail row's primary key.
        If Not docFormandoTransportes Is Nothing Then ActiveRecord(Of DocumentoFormandoTransporteEspecie).Delete(DocumentoFormandoTransporteEspecie.Columns.Fk_DocumentoFormandoTransporte, docFormandoTransportes.Pk_DocumentoFormandoTransportes)

        Dim docFormandoAlojamento As New DocumentoFormandoAlojamento(DocumentoFormandoAlojamento.Columns.Fk_Documento, Pk_Documento)
        If Not docFormandoAlojamento Is Nothing Then ActiveRecord(Of DocumentoFormandoAlojamentoEspecie).Delete(DocumentoFormandoAlojamentoEspecie.Columns.Fk_DocumentoFormandoAlojamento, docFormandoAlojamento.Pk_DocumentoFormandoAlojamento)

        Dim id_Doc As New Documento(Pk_Documento)
        ' The document is loaded and serialised to XML before any of its rows are deleted, so the
        ' log entry keeps a snapshot of its fields together with the acting user.
        LogService.SaveLog(utilizador, "Apagar Documentos Gerais", id_Doc.ToXML)
        ActiveRecord(Of DocumentoFormandoTransportes).Delete(DocumentoFormandoTransportes.Columns.Fk_Documento, Pk_Documento)
        ActiveRecord(Of DocumentoFormandoAlimentacao).Delete(DocumentoFormandoAlimentacao.Columns.Fk_Documento, Pk_Documento)
        ActiveRecord(Of DocumentoFormandoBolsa).Delete(DocumentoFormandoBolsa.Columns.Fk_Documento, Pk_Documento)
        ActiveRecord(Of DocumentoFormandoMaterialEstudo).Delete(DocumentoFormandoMaterialEstudo.Columns.Fk_Documento, Pk_Documento)
        ActiveRecord(Of DocumentoFormandoAlojamento).Delete(DocumentoFormandoAlojamento.Columns.Fk_Documento, Pk_Documento)
        ActiveRecord(Of DocumentoFormandoOutro).Delete(DocumentoFormandoOutro.Columns.Fk_Documento, Pk_Documento)
        ' Imputation and DocumentoFormadorEventual rows are also keyed by Fk_Documento, so they go
        ' in the same pass as the six detail kinds.
        ActiveRecord(Of DocumentoImputacao).Delete(DocumentoImputacao.Columns.Fk_Documento, Pk_Documento)
        ActiveRecord(Of DocumentoFormadorEventual).Delete(DocumentoFormadorEventual.Columns.Fk_Documento, Pk_Documento)
        ' The parent row is deleted last, after every table above that references it through
        ' Fk_Documento.
        ActiveRecord(Of Documento).Delete(Pk_Documento)
    End Sub

    Public Sub DeleteDocumentosImagens(ByVal Pk_DocumentosProjectoFSE As Integer)
        ' Deletes one stored file record by its own key. It touches none of the tables that
        ' DeleteDocumento handles.
        ActiveRecord(Of DocumentosProjectoFSE).Delete(Pk_DocumentosProjectoFSE)
    End Sub

    ''' <summary>
    ''' Returns True only when a Fornecedor with exactly this NIF exists. A miss loads a record
    ''' whose key is 0, which the second test catches.
    ''' </summary>
    Public Function CheckSeJaExisteFornecedor(ByVal nif As String) As Boolean
        Dim fornecedor As New Fornecedor(Fornecedor.Columns.NIF, nif)
        If fornecedor Is Nothing Then
            Return False
        ElseIf fornecedor.Pk_Fornecedor = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Always inserts a new Fornecedor without checking the NIF, and returns the key assigned on
    ''' save. Call CheckSeJaExisteFornecedor first when duplicate NIFs must be avoided.
    ''' </summary>
    Public Function SaveFornecedor(ByVal nomefornecedor As String, ByVal nif As String) As Integer
        Dim fornecedor As New Fornecedor
        fornecedor.Designacao = nomefornecedor
        fornecedor.NIF = nif
        fornecedor.Save()
        Return fornecedor.Pk_Fornecedor
    End Function

    ''' <summary>
    ''' Acts as an upsert. An IDDocumento with an existing row updates that row; a key with no row,
    ''' such as 0, inserts a new record. Every field, including the file bytes, is overwritten, and
    ''' the returned key is the newly assigned one after an insert.
    ''' </summary>
    Public Function SaveDocumentoEmImagens(ByVal IDDocumento As Integer, ByVal Fk_Projecto As Integer, ByVal NomeFicheiro As String, ByVal Descricao As String, ByVal Documento() As Byte) As Integer
        Dim docProjecto As New DocumentosProjectoFSE(IDDocumento)
        docProjecto.Fk_Projecto = Fk_Projecto
        docProjecto.NomeFicheiro = NomeFicheiro
        docProjecto.Designacao = Descricao
        docProjecto.Documento = Documento
        docProjecto.Save()
        Return docProjecto.Pk_DocumentosProjectoFSE
    End Function

End Class
End Namespace
