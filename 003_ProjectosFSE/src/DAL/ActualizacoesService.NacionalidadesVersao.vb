' Links each nationality row to a matching designation in a second table and writes all links as
' one SQL batch; also records a version string only if it is not already stored. Both methods
' build SQL text with single quotes doubled and run it on the ProjectosFSE connection.
Imports SubSonic
Imports ProjectosFSE.SubsonicHelper.ConnStrings
Imports System.Web.ApplicationServices


Namespace DAL
Partial Public Class ActualizacoesService

    Private Sub SincronizaNacionalidades(ByVal dtNacionalidades As DataTable, ByVal dtParaComparar As DataTable)

        Dim strSQL = ""

        For Each r As DataRow In dtNacionalidades.Rows
            Dim strOpcao As String = CStr(r("Nacionalidade"))
            ' Doubling single quotes keeps names containing apostrophes valid inside the Select
            ' filter.
            Dim dr() As DataRow = dtParaComparar.Select("Designacao = '" + Replace(strOpcao, "'", "''") + "'")
            ' Rows with no match keep 59, so every source row still gets a link.
            Dim fkNacionalidadeFSE As Integer = 59
            If dr.Count <> 0 Then
                ' With duplicate designations, only the first match is used.
                fkNacionalidadeFSE = dr(0)("Pk_Nacionalidade")
            End If

            ' The trailing space lets the concatenated statements run as one batch.
            strSQL &= "INSERT INTO LigacaoNacionalidades (Fk_NacionalidadesMISI, Fk_NacionalidadeFSE) VALUES (" & CInt(r("Pk_NacionalidadeMISI")) & ", " & fkNacionalidadeFSE & ") "
        Next

        ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, strSQL)

    End Sub

    Public Function GravaVersao(ByVal Versao As String) As Boolean
        Dim strSelect As String = "SELECT Versao FROM D_Versao WHERE Versao = '" & Replace(Versao, "'", "''") & "'"
        Dim ds As DataSet = GetDataSet(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, strSelect)
        ' An existing version returns False without writing.
        If ds.Tables(0).Rows.Count > 0 Then
            Return False
        Else
            ' Timestamps are embedded as text and parsed by SQL Server with style 105
            ' (day-month-year).
            Dim strSQL As String = "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkEscola & ", '" & Replace(Versao, "'", "''") & "', CONVERT(DATETIME,'" & DateTime.Now & "',105), '', CONVERT(DATETIME,'" & DateTime.Now & "',105), '' )"
            ExecuteSQL(SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE, strSQL)
            Return True
        End If

    End Function


End Class
End Namespace
