' Builds a project's spending grid, one row per rubric and one value per MEFF, and handles MEFF
' numbering and removal. GetResultadosMEFF joins the project's in-use rubric summaries with the
' cost-structure rubrics they point to and with the project's MEFFs, then asks the database for
' one document total per rubric and MEFF. The other MEFF methods each reload the project's MEFF
' rows. DeleteMEFF relies on GetMEFFUltimoMEFFDoProjecto to pick the MEFF with the highest key,
' which is the only one it may remove.
Imports InovarDal.DALIMAGENS
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Collections
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.Dto
Imports ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper

Namespace DAL
Public Class MEFFService
#Region "Metodos de Dominio"
    ''' <summary>
    ''' Only rubrics reached through a summary marked EmUso get a row.
    ''' </summary>
    Public Function GetResultadosMEFF(Projecto As Projecto) As List(Of Dto.MEFFView)
        Dim resultado As New List(Of MEFFView)

        'Resultados confirmados
        Dim resumos As List(Of ResumoMontantesRubrica) = DB.Select().From(ResumoMontantesRubrica.Schema) _
            .Where(ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(Projecto.Pk_Projecto) _
            .And(ResumoMontantesRubrica.Columns.EmUso).IsEqualTo(True) _
            .ExecuteAsCollection(Of ResumoMontantesRubricaCollection) _
            .GetList()

        'Lista de rubricas (GER)
        Dim estruturaRubricas As List(Of RubricaEstruturaCustos) = DB.Select().From(RubricaEstruturaCustos.Schema) _
            .Where(RubricaEstruturaCustos.Columns.Pk_RubricaEstruturaCustos).In(resumos.Distinct(ResumoMontantesRubrica.Columns.Fk_RubricaEstruturaCustos)) _
            .ExecuteAsCollection(Of RubricaEstruturaCustosCollection) _
            .GetList()

        'Todos os documentos do projecto
        Dim documentos As DocumentoCollection = New DocumentoCollection() _
            .Where(Documento.Columns.Fk_Projecto, Projecto.Pk_Projecto) _
            .Load()

        'Todos os MEFFs do projecto
        Dim meffsProjecto As MEFFCollection = New MEFFCollection() _
            .Where(MEFF.Columns.Fk_Projecto, Projecto.Pk_Projecto) _
            .Load()
        ' Sorting by key fixes one column order, and every row's list is built by walking this
        ' same sequence, so the values line up across rows.
        meffsProjecto = meffsProjecto.OrderByAsc(MEFF.Columns.Pk_MEFF)

        For Each rubrica In estruturaRubricas
            Dim idRubrica As Integer = rubrica.Pk_RubricaEstruturaCustos

            ' A match always exists, because each rubric was selected by a key taken from these
            ' summaries. When several summaries share the rubric, the row carries the first one's
            ' key.
            Dim linkIDResumo As ResumoMontantesRubrica = resumos.Find(Function(x) x.Fk_RubricaEstruturaCustos = idRubrica)

            Dim columnIndex As Integer = 0
            Dim idRubricaGer As Integer = linkIDResumo.Fk_RubricaEstruturaCustos
            Dim meffTotais As New List(Of Dto.MEFFView.MEFF)

            ' Each pass runs its own SUM over Documento, filtered by this MEFF and by
            ' Fk_SubRubrica equal to the rubric key. R rubrics and M MEFFs therefore issue R×M
            ' queries; for example, 6 rubrics and 4 MEFFs make 24.
            For Each m In meffsProjecto 'loop para as colunas (MEFFS)
                'Soma de todos os documentos associados a este MEFF
                Dim innerSQL As String = "SELECT SUM(" & Documento.Columns.ValorImputado &
                                         ") FROM " & Tables.Documento &
                                         " WHERE " & Documento.Columns.Fk_MEFF & " = " & m.Pk_MEFF &
                                         " AND " & Documento.Columns.Fk_SubRubrica & " = " & idRubrica
                Dim dtMontanteGastoAteMEFF As DataTable = SQL.Q(Global.ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, innerSQL)
                Dim montantedespendido As Double = dtMontanteGastoAteMEFF.FirstCell(Of Double)(0)

                meffTotais.Add(New Dto.MEFFView.MEFF With {
                    .ID = m.Pk_MEFF,
                    .Valor = montantedespendido
                               })

                columnIndex += 1
            Next

            ' The label joins code and designation: Rubrica "1.2" with Designacao "Bolsa" gives
            ' "1.2 - Bolsa".
            resultado.Add(New MEFFView(String.Concat(rubrica.Rubrica, " - ", rubrica.Designacao), linkIDResumo.Pk_ResumoMontantesRubrica, meffTotais))
        Next

        Return resultado
    End Function


    ''' <summary>
    ''' Takes the highest leading number among designations whose part after the slash equals Ano,
    ''' and adds one. With 1/B, 2/B and 5/C and Ano B it returns 3/B. With no MEFF for that Ano it
    ''' returns 1/B. Each Designacao needs a slash with an integer before it, or the indexing or
    ''' CInt throws.
    ''' </summary>
    Public Function GetNumeroSeguinteDoMEFF(Ano As String, idProjecto As Integer) As String
        Dim meffsProjecto As MEFFCollection = New MEFFCollection() _
            .Where(MEFF.Columns.Fk_Projecto, idProjecto) _
            .Load()
        Dim numero As Integer = 0
        For Each m As MEFF In meffsProjecto
            Dim partes() As String = Split(m.Designacao, "/")
            If Ano <> partes(1) Then Continue For
            If CInt(partes(0)) > numero Then
                numero = CInt(partes(0))
            End If
        Next
        Return (numero + 1) & "/" & Ano
    End Function

    ''' <summary>
    ''' The largest key counts as the latest MEFF. With no MEFFs, the newly constructed MEFF is
    ''' returned rather than Nothing.
    ''' </summary>
    Public Function GetMEFFUltimoMEFFDoProjecto(Pk_Projecto As Integer) As MEFF
        Dim meffsProjecto As MEFFCollection = New MEFFCollection() _
            .Where(MEFF.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()
        Dim ultimo As New MEFF
        Dim maior As Integer = 0
        ' Ultimo MEFF
        For Each m As MEFF In meffsProjecto
            If m.Pk_MEFF > maior Then
                maior = m.Pk_MEFF
                ultimo = m
            End If
        Next
        Return ultimo
    End Function

    Public Function GetDocumentosProjectosFSE(Pk_ProjectoActivo As Integer) As DocumentosProjectoFSECollection
        Dim documentos As DocumentosProjectoFSECollection = New DocumentosProjectoFSECollection() _
            .Where(DocumentosProjectoFSE.Columns.Fk_Projecto, Pk_ProjectoActivo) _
            .Load()
        Return documentos
    End Function

    ''' <summary>
    ''' An empty string means the latest MEFF was deleted; any other result is the reason it was
    ''' not. A project with exactly one MEFF keeps it.
    ''' </summary>
    Public Function DeleteMEFF(Pk_Projecto As Integer) As String
        Dim meffsProjecto As MEFFCollection = New MEFFCollection() _
            .Where(MEFF.Columns.Fk_Projecto, Pk_Projecto) _
            .Load()
        If meffsProjecto.Count = 1 Then
            Return "Cada projecto tem que ter pelo menos um MEFF!"
        End If
        Dim ultimo As MEFF = GetMEFFUltimoMEFFDoProjecto(Pk_Projecto)
        Dim doc As New Documento(Documento.Columns.Fk_MEFF, ultimo.Pk_MEFF)
        ' A zero key on this lookup is taken to mean no document references the MEFF, and only
        ' then is it deleted.
        If doc.Pk_Documento = 0 Then
            MEFF.Delete(ultimo.Pk_MEFF)

            Return ""
        Else
            Return "Não pode apagar MEFFs com documentos associados!"
        End If
    End Function
#End Region
End Class
End Namespace
