' Stands in for the school-management suite's AnonimizadorBDs: keeps, per database, the anonymisation
' script that lists the personal-data columns to blank when a copy of the database leaves the school.
Imports MilaLia.Core.Shared

Namespace InovarDal
    Public Class AnonimizadorBDs

        Private Shared ReadOnly Scripts As New Dictionary(Of BdItem, String)

        ''' <summary>Rebuilds the script of the database from the columns registered for it.</summary>
        Public Shared Sub UpdateScript(ByVal bd As BdItem)
            Dim colunas As String(,) = If(bd = BdItem.FSE OrElse bd = BdItem.ProjectosFSE, ColunasFSE, New String(-1, -1) {})
            Dim sql As New Text.StringBuilder()
            For i As Integer = 0 To colunas.GetLength(0) - 1
                sql.AppendLine("UPDATE " & colunas(i, 0) & " SET " & colunas(i, 1) & " = NULL;")
            Next
            SyncLock Scripts
                Scripts(bd) = sql.ToString()
            End SyncLock
        End Sub

        Private Shared ReadOnly ColunasFSE As String(,) = {
            {"Formando", "NIF"}, {"Formando", "NISS"}, {"Formando", "Telefone"}, {"Formando", "Email"}, {"Formando", "Residencia"},
            {"Formador", "NIF"}, {"Formador", "Telefone"}, {"Formador", "Email"}, {"Formador", "Morada"}}

    End Class
End Namespace
