' A dialog that prints either one document or a numbered range of documents, through callbacks
' supplied by Populate, which must run before btPdf is clicked. With the checkbox on, it parses
' the range and loads the active project's documents for the stored MEFF id whose cleaned number
' falls in that range, then hands them to printBetween. Otherwise it calls printSingle.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core
Imports MilaLia.Core.Extensions.Data
Imports ProjectosFSE.DAL
Imports SubSonic

Public Class JImprimirEntre

    Private printSingle As Action
    Private printBetween As Action(Of List(Of Documento))
    Private myIdMEFF As Integer

    Private Sub ckbImprimir_CheckedChanged(sender As Object, e As EventArgs) Handles ckbImprimir.CheckedChanged
        Me.txtInicio.Enabled = ckbImprimir.Checked
        Me.txtFim.Enabled = ckbImprimir.Checked
    End Sub
    Public Sub Populate(ByVal idMEFF As Integer, ByVal printSingle As Action, ByVal printBetween As Action(Of List(Of Documento)))
        Me.printSingle = printSingle
        Me.printBetween = printBetween
        myIdMEFF = idMEFF
    End Sub

    Private Sub btPdf_Click(sender As Object, e As EventArgs) Handles btPdf.Click
        Dim inicio = txtInicio.Text
        Dim fim = txtFim.Text

        ' The text is read into locals before the form is closed and disposed, and the rest of the
        ' handler uses only locals and fields.
        Me.Close()
        Me.Dispose()


        If ckbImprimir.Checked Then

            Dim numInicio As Integer = 0
            Dim numFim As Integer = 0
            ' Text that is empty or fails to parse leaves 0. An empty start therefore means 0, and
            ' an empty end with a positive start gives no rows.
            Integer.TryParse(inicio, numInicio)
            Integer.TryParse(fim, numFim)

            Dim qJusts = DB.Select.From(Documento.Schema).BuildSqlStatement
            ' "FV ", "IP" and "B" are removed before the cast, so "FV 12" counts as 12, and a NULL
            ' number counts as 0. The values are joined straight into the SQL text.
            Dim qOrder = " Where " & Documento.Columns.Fk_Projecto & " = " & SessionData.ProjectoActivo.Pk_Projecto & " And " & Documento.Columns.Fk_MEFF & " = " & myIdMEFF & " And cast(isnull(replace(replace(replace(NumeroDocGeral, 'FV ', ''), 'IP', ''), 'B', ''), 0) as int) between " & numInicio & " and " & numFim

            Dim qFinal = qJusts & qOrder

            Dim docs = SQL.Q(MilaLia.Core.[Shared].BdItem.ProjectosFSE, qFinal).ToTypedList(Of Documento)()

            printBetween(docs)
        Else
            printSingle()

        End If

    End Sub

    Private Sub JImprimirEntre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtInicio.Validator = Utils.PositiveIntegerComVazios
        txtFim.Validator = Utils.PositiveIntegerComVazios
    End Sub
End Class
