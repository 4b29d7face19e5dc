' Builds the financial-execution figures of a project and stores what the user edits.
' GetAllResumoMontanteRubrica drives the read path: it loads the project's ResumoMontantesRubrica
' rows and calls GetValorSomeMEFF. That method maps each MEFF to one of the project's first four
' calendar years and sums the imputed document values per rubric and year. The result is a
' DataTable, which is then joined back to the rubrics by primary key to build the view list. The
' remaining methods load, save or delete received amounts (MontantesRecebidos), MEFF values
' (ValoresMEFF) and approved amounts.
Imports ProjectosFSE.DAL.UtilService
Imports ProjectosFSE.Dto
Imports ProjectosFSE.Services.Projectos
Imports SubSonic
Imports MilaLia.Core.Extensions.Data

Namespace DAL
Public Class ExecucaoFinanceiraService

    Public Function GetAllMontantesRecebidos(ByVal Pk_Projecto As Integer) As MontantesRecebidosCollection
        Return New MontantesRecebidosCollection().Where(MontantesRecebidos.Columns.Fk_PRojecto, Pk_Projecto).Load
    End Function
    Public Function GetAllMontantesRecebidosMEFF(ByVal Pk_Projecto As Integer) As ValoresMEFFCollection
        Return New ValoresMEFFCollection().Where(ValoresMEFF.Columns.Fk_Projecto, Pk_Projecto).Load
    End Function
    Public Function GetAllResumoMontanteRubrica(ByVal ProjectoActivo As Projecto, nAnos As Integer) As List(Of ExecucaoFinanceiraPorRubricaView)
        Dim LIsta As New List(Of ExecucaoFinanceiraPorRubricaView)
        ' Only this project's rubric summaries are read, but every RubricaEstruturaCustos row is
        ' loaded once so each rubric's names can be looked up in memory instead of one query per
        ' rubric.
        Dim ListaRubrica As ResumoMontantesRubricaCollection = New ResumoMontantesRubricaCollection().Where(ResumoMontantesRubrica.Columns.Fk_Projecto, ProjectoActivo.Pk_Projecto).Load
        Dim ListaEstruturaCustos As List(Of RubricaEstruturaCustos) = New RubricaEstruturaCustosCollection().Load().GetList()
        Dim Dt_ValoresMEFF As DataTable = GetValorSomeMEFF(ListaRubrica, ProjectoActivo, nAnos)
        For Each regRubrica As ResumoMontantesRubrica In ListaRubrica
            Dim ValueAno1 As String = ""
            Dim ValueAno2 As String = ""
            Dim ValueAno3 As String = ""
            Dim ValueAno4 As String = ""
            ' The table holds one row per rubric keyed by PkRubrica. If several rows matched, the
            ' loop below would keep the last one's values.
            Dim datarows = Dt_ValoresMEFF.Select("PkRubrica = " & regRubrica.Pk_ResumoMontantesRubrica)
            For Each reg1 As DataRow In datarows
                ValueAno1 = reg1(1).ToString
                ValueAno2 = reg1(2).ToString
                ' Columns 3 and 4 exist only when GetValorSomeMEFF added them for nAnos above 2
                ' and 3, so they are read under the same conditions.
                If nAnos > 2 Then ValueAno3 = reg1(3).ToString
                If nAnos > 3 Then ValueAno4 = reg1(4).ToString
            Next
            ' Rubrics not in use are left out of the result entirely, although their sums were
            ' still computed.
            If regRubrica.EmUso Then
                Dim FKCusto As Integer = regRubrica.Fk_RubricaEstruturaCustos
                Dim objEstruturaCusto As RubricaEstruturaCustos = ListaEstruturaCustos.Find(Function(x) x.Pk_RubricaEstruturaCustos = FKCusto)
                Dim Rubrica As String = objEstruturaCusto.Rubrica
                ' For PT2020 projects the year is appended, e.g. a designation "Formadores" with
                ' Ano 2019 becomes "Formadores (Ano: 2019)".
                Dim SubRubrica As String = objEstruturaCusto.Designacao & If(ProjectoActivo.ProjetoPT2020, " (Ano: " & regRubrica.Ano & ")", "")
                ' For projects that are not PT2020, a row is skipped when the list already holds
                ' an entry whose subRubrica equals this row's Rubrica text.
                If ProjectoActivo.ProjetoPT2020 = False AndAlso LIsta.Any(Function(x) x.subRubrica = Rubrica) Then Continue For
                ' Each branch builds the view with the same arguments; nAnos is passed through to
                ' the view.
                If nAnos = 3 Then
                    LIsta.Add(New ExecucaoFinanceiraPorRubricaView(regRubrica.Pk_ResumoMontantesRubrica, regRubrica.Aprovado, CDouble(ValueAno1), CDouble(ValueAno2), CDouble(ValueAno3), CDouble(ValueAno4), SubRubrica, Rubrica, nAnos))
                ElseIf nAnos = 4 Then
                    LIsta.Add(New ExecucaoFinanceiraPorRubricaView(regRubrica.Pk_ResumoMontantesRubrica, regRubrica.Aprovado, CDouble(ValueAno1), CDouble(ValueAno2), CDouble(ValueAno3), CDouble(ValueAno4), SubRubrica, Rubrica, nAnos))
                Else
                    LIsta.Add(New ExecucaoFinanceiraPorRubricaView(regRubrica.Pk_ResumoMontantesRubrica, regRubrica.Aprovado, CDouble(ValueAno1), CDouble(ValueAno2), CDouble(ValueAno3), CDouble(ValueAno4), SubRubrica, Rubrica, nAnos))
                End If
            End If
        Next
        Return LIsta
    End Function
    ''' <summary>
    ''' Returns a table with columns PkRubrica, ValueAno1, ValueAno2, then Value3 only when nAnos
    ''' &gt; 2 and Value4 only when nAnos &gt; 3. Each cell holds the year's summed ValorImputado as
    ''' text, or an empty string when no MEFF falls in that year.
    ''' </summary>
    Private Function GetValorSomeMEFF(ByVal ListaRubrica As ResumoMontantesRubricaCollection, ByVal ProjectoActivo As Projecto, nAnos As Integer) As DataTable
        Dim Utils As New UtilService
        Dim anoInicial As Integer = ProjectoActivo.DataInicio.Year
        Dim anoFinal As Integer = ProjectoActivo.DataFim.Year
        Dim Ano1 As Integer = 0
        Dim ano2 As Integer = 0
        Dim ano3 As Integer = 0
        Dim ano4 As Integer = 0
        Dim i As Integer = 0
        ' Assigns the project's calendar years to slots in order. A project running from 2018 to
        ' 2021 gives Ano1=2018, ano2=2019, ano3=2020 and ano4=2021. Years after the fourth are
        ' ignored, and slots with no year stay 0.
        For y As Integer = anoInicial To anoFinal
            i = i + 1
            Select Case i
                Case 1
                    Ano1 = y
                Case 2
                    ano2 = y
                Case 3
                    ano3 = y
                Case 4
                    ano4 = y
            End Select
        Next
        Dim SomaAno1 As Double = 0
        Dim SomaAno2 As Double = 0
        Dim SomaAno3 As Double = 0
        Dim SomaAno4 As Double = 0
        Dim dt As New DataTable()
        dt.Columns.Add("PkRubrica", GetType(Int32))
        dt.Columns.Add("ValueAno1", GetType(String))
        dt.Columns.Add("ValueAno2", GetType(String))
        If (nAnos > 2) Then
            dt.Columns.Add("Value3", GetType(String))
        End If
        If (nAnos > 3) Then
            dt.Columns.Add("Value4", GetType(String))
        End If
        dt.AcceptChanges()

        ' The text after the first "/" in a MEFF designation is taken as its year. For example,
        ' "3/2019" goes into the list of whichever slot holds 2019. MEFFs whose year matches no
        ' slot are not counted.
        Dim lista As MEFFCollection = New DocumentosServices().GetMEFFsDoProjecto(ProjectoActivo.Pk_Projecto)
        Dim ListapkAno1 As New List(Of Integer)
        Dim ListapkAno2 As New List(Of Integer)
        Dim ListapkAno3 As New List(Of Integer)
        Dim ListapkAno4 As New List(Of Integer)
        For Each regMEFF As MEFF In lista
            Dim DesignacaoMEFF As String() = Split(regMEFF.Designacao, "/")
            Dim Designacao As Integer = DesignacaoMEFF(1)
            Select Case Designacao
                Case Is = Ano1
                    ListapkAno1.Add(regMEFF.Pk_MEFF)
                Case Is = ano2
                    ListapkAno2.Add(regMEFF.Pk_MEFF)
                Case Is = ano3
                    ListapkAno3.Add(regMEFF.Pk_MEFF)
                Case Is = ano4
                    ListapkAno4.Add(regMEFF.Pk_MEFF)
            End Select
        Next

        For Each regRubrica As ResumoMontantesRubrica In ListaRubrica

            Dim ValorAno1 As String = ""
            Dim ValorAno2 As String = ""
            Dim ValorAno3 As String = ""
            Dim ValorAno4 As String = ""
            ' One SUM query runs per rubric and per year that has MEFFs, so the query count grows
            ' with rubrics times years. Documents are matched on the rubric's
            ' Fk_RubricaEstruturaCustos as their sub-rubric.
            If ListapkAno1.Count Then
                Dim sqlSomaAno1 As String = "SELECT SUM (" & Documento.Columns.ValorImputado & ") FROM " & Tables.Documento & " WHERE " & Documento.Columns.Fk_MEFF & " IN " & UtilService.BuildIN(ListapkAno1, "") & " AND " & Documento.Columns.Fk_SubRubrica & " = " & CStr(regRubrica.Fk_RubricaEstruturaCustos)
                ValorAno1 = MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sqlSomaAno1).FirstCell(Of Double)(0).ToString
            End If
            If ListapkAno2.Count Then
                Dim sqlSomaAno2 As String = "SELECT SUM (" & Documento.Columns.ValorImputado & ") FROM " & Tables.Documento & " WHERE " & Documento.Columns.Fk_MEFF & " IN " & UtilService.BuildIN(ListapkAno2, "") & " AND " & Documento.Columns.Fk_SubRubrica & " = " & CStr(regRubrica.Fk_RubricaEstruturaCustos)
                ValorAno2 = MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sqlSomaAno2).FirstCell(Of Double)(0).ToString
            End If
            If ListapkAno3.Count Then
                Dim sqlSomaAno3 As String = "SELECT SUM (" & Documento.Columns.ValorImputado & ") FROM " & Tables.Documento & " WHERE " & Documento.Columns.Fk_MEFF & " IN " & UtilService.BuildIN(ListapkAno3, "") & " AND " & Documento.Columns.Fk_SubRubrica & " = " & CStr(regRubrica.Fk_RubricaEstruturaCustos)
                ValorAno3 = MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sqlSomaAno3).FirstCell(Of Double)(0).ToString
            End If
            If ListapkAno4.Count Then
                Dim sqlSomaAno4 As String = "SELECT SUM (" & Documento.Columns.ValorImputado & ") FROM " & Tables.Documento & " WHERE " & Documento.Columns.Fk_MEFF & " IN " & UtilService.BuildIN(ListapkAno4, "") & " AND " & Documento.Columns.Fk_SubRubrica & " = " & CStr(regRubrica.Fk_RubricaEstruturaCustos)
                ValorAno4 = MilaLia.Core.SQL.Q(MilaLia.Core.Shared.BdItem.ProjectosFSE, sqlSomaAno4).FirstCell(Of Double)(0).ToString
            End If

            ' The row length must match the columns added above. Any nAnos other than 3 or 4
            ' writes only the first two years.
            If (nAnos = 3) Then
                Dim row As Object() = {regRubrica.Pk_ResumoMontantesRubrica, ValorAno1, ValorAno2, ValorAno3}
                dt.Rows.Add(row)
            ElseIf nAnos = 4 Then
                Dim row As Object() = {regRubrica.Pk_ResumoMontantesRubrica, ValorAno1, ValorAno2, ValorAno3, ValorAno4}
                dt.Rows.Add(row)
            Else
                Dim row As Object() = {regRubrica.Pk_ResumoMontantesRubrica, ValorAno1, ValorAno2}
                dt.Rows.Add(row)
            End If
            dt.AcceptChanges()
        Next

        Return dt
    End Function


    Public Sub DeleteDados(ByVal id As Integer)
        ActiveRecord(Of MontantesRecebidos).Delete(id)
    End Sub
    Public Sub DeleteDadosMEFF(ByVal id As Integer)
        ActiveRecord(Of ValoresMEFF).Delete(id)
    End Sub


    ''' <summary>
    ''' Each key is a ResumoMontantesRubrica primary key. A record is built from that key, its
    ''' Aprovado is set to the dictionary value, and all records are written in one batch.
    ''' </summary>
    Public Sub SaveAprovado(ByVal DicionarioParaGravar As Dictionary(Of Integer, Double))
        Dim lista As New ResumoMontantesRubricaCollection
        For Each Dic In DicionarioParaGravar
            Dim reg As New ResumoMontantesRubrica(Dic.Key)
            reg.Aprovado = Dic.Value
            lista.Add(reg)
        Next
        lista.BatchSave()
    End Sub
    ''' <summary>
    ''' Only Data, Descricao and Valor are copied from the argument onto a record built from its
    ''' key, and the record is then tied to Fk_Projecto. The key is read after Save, so the returned
    ''' view carries the key the save produced.
    ''' </summary>
    Public Function SaveMontante(ByVal id As MontantesRecebidos, ByVal Fk_Projecto As Integer) As MontanteRecebidoView
        Dim reg As New MontantesRecebidos(id.Pk_MontantesRecebidos)
        reg.Data = id.Data
        reg.Descricao = id.Descricao
        reg.Valor = id.Valor
        reg.Fk_PRojecto = Fk_Projecto
        reg.Save()
        Return New MontanteRecebidoView(reg.Pk_MontantesRecebidos, reg.Data, reg.Descricao, reg.Valor)
    End Function
    ''' <summary>
    ''' Same copy-then-save pattern as SaveMontante, for MEFF values, but nothing is returned.
    ''' </summary>
    Public Sub SaveValorMEFF(ByVal id As ValoresMEFF, ByVal Fk_Projecto As Integer)
        Dim reg As New ValoresMEFF(id.Pk_ValoresMEFF)
        reg.Data = id.Data
        reg.Descricao = id.Descricao
        reg.Valor = id.Valor
        reg.Fk_Projecto = Fk_Projecto
        reg.Save()
    End Sub
End Class
End Namespace
