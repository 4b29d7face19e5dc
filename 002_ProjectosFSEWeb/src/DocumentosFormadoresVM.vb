' Holds a project's months and trainer documents, loaded once at construction, plus the selected
' year/month and a working list of changed documents for that month. GetDataPagamento sets the
' selection and resets the working list, so it must run before the other per-month calls. When a
' month has no stored documents, defaults are regenerated through the data layer and become the
' working list, so a later save persists them. RecebeDocumento keeps one entry per professor,
' month and year, and GuardaDocumentosDoMes sends the working list for the selected month.
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Public Class DocumentosFormadoresVM
    Private sCnnBD As New BDConnFunctionsDocFormador
    Private anoSelecionado As Integer
    Private mesSelecionado As Integer
    Private _IDMedida As Integer
    Private _IDProjecto As Integer
    Private _Total As Double
    Private listaMeses As List(Of DTOMeses)
    Private listaDocumentos As List(Of DTODocumentosFormador)
    Private lDadosAlterados As List(Of DTODocumentosFormador)

    Public Sub New(ByVal idProjecto As Integer, IDMedida As Integer)
        listaMeses = sCnnBD.CarregarMesesDoProjecto(idProjecto)
        listaDocumentos = sCnnBD.CarregarDocumentosDoProjecto(idProjecto)
        _IDMedida = IDMedida
        _IDProjecto = idProjecto
    End Sub

    Public Function GetDataPagamento(ByVal ano As Integer, ByVal mes As Integer) As Date
        anoSelecionado = ano
        mesSelecionado = mes
        lDadosAlterados = New List(Of DTODocumentosFormador)
        ' Only the first stored document of the month is used for the payment date.
        Dim docfiltrado As DTODocumentosFormador = listaDocumentos.Find(Function(x) x.Ano = anoSelecionado And x.NumMes = mesSelecionado)

        If IsNothing(docfiltrado) Then
            ' A 1900-01-01 date is returned when the month has no stored document.
            Return New Date(1900, 1, 1)
        Else
            Return docfiltrado.DataPagamento
        End If
    End Function

    Public Function GetDocFormadores(ByVal sincHorasNaoLectivas As Boolean) As List(Of DTODocumentosFormador)
        Dim listDocsFiltrados As List(Of DTODocumentosFormador) = listaDocumentos.FindAll(Function(x) x.Ano = anoSelecionado And x.NumMes = mesSelecionado)
        ' FindAll returns an empty list rather than Nothing, so the Count check is what triggers
        ' regeneration.
        If listDocsFiltrados Is Nothing OrElse listDocsFiltrados.Count = 0 Then
            listDocsFiltrados = GeracaoDocDefault(sincHorasNaoLectivas)
        End If
        ' The total is cached for GetTotalDocs. For example, values summing to 1.125 are reported
        ' as 1.13 because rounding goes away from zero.
        _Total = listDocsFiltrados.FindAll(Function(x) x.Ano = anoSelecionado And x.NumMes = mesSelecionado).Sum(Function(x) x.TotalImputado)
        Return listDocsFiltrados
    End Function

    Public Function Recalcula(ByVal sincHorasNaoLectivas As Boolean) As List(Of DTODocumentosFormador)
        Return GeracaoDocDefault(sincHorasNaoLectivas)
    End Function

    Public Function GetTotalDocs() As Double
        Return Math.Round(_Total, 2, MidpointRounding.AwayFromZero)
    End Function

    Public Function GeracaoDocDefault(ByVal sincHorasNaoLectivas As Boolean) As List(Of DTODocumentosFormador)
        Dim listDocs As List(Of DTODocumentosFormador) = sCnnBD.RecalcularDocumentosBase(_IDProjecto, mesSelecionado, anoSelecionado, _IDMedida, sincHorasNaoLectivas)
        ' The regenerated list replaces the working list, so saving stores every generated
        ' document.
        lDadosAlterados = listDocs
        Return listDocs
    End Function

    Public Function GetListaMeses() As List(Of DTOMeses)
        ' Blocked months are left out of the selectable list.
        Return listaMeses.FindAll(Function(x) Not x.Bloqueado)
    End Function


    Public Sub RemoveDocumento(ByVal doc As DTODocumentosFormador)
        listaDocumentos.Remove(doc)
        lDadosAlterados.Remove(doc)
        ' The stored document is deleted by project, selected month and year, and the document's
        ' professor.
        sCnnBD.ApagaDocumento(_IDProjecto, mesSelecionado, anoSelecionado, doc.IDProfessor)
    End Sub

    Public Sub RecebeDocumento(ByVal doc As DTODocumentosFormador)
        Dim docFind As DTODocumentosFormador = Nothing
        If Not IsNothing(lDadosAlterados) Then
            ' A document with the same professor, month and year is replaced, not duplicated.
            docFind = lDadosAlterados.Find(Function(x) x.IDProfessor = doc.IDProfessor And x.NumMes = doc.NumMes And x.Ano = doc.Ano)
        End If
        If Not IsNothing(docFind) Then lDadosAlterados.Remove(docFind)
        lDadosAlterados.Add(doc)
    End Sub

    Public Sub GuardaDocumentosDoMes(ByVal data As Date, ByVal idMEFF As Integer, ByVal apagar As Boolean)
        ' When there is nothing to save, no call is made to the data layer.
        If lDadosAlterados.Count = 0 Then Exit Sub
        sCnnBD.GuardarDocumentos(_IDProjecto, idMEFF, mesSelecionado, anoSelecionado, lDadosAlterados, data, apagar)
    End Sub

    Public Sub RecuperacaoDocumentos()
        sCnnBD.RecuperaDocumentos()
    End Sub
End Class
