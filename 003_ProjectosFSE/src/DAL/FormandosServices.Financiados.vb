Imports ProjectosFSE.Dto
Imports SubSonic

Namespace DAL
Partial Public Class FormandosServices

    ''' <summary>
    ''' The trainees of the action, as GetFormandosDoCurso(Pk_Curso). Unless incluirNaoFinanciados,
    ''' those marked as not financed (Financiado False) are left out; a trainee with no value is
    ''' taken as financed.
    ''' </summary>
    Public Function GetFormandosDoCurso(ByVal Pk_Curso As Integer, ByVal incluirNaoFinanciados As Boolean) As List(Of DadosFormandoAccao)
        Dim lista As List(Of DadosFormandoAccao) = GetFormandosDoCurso(Pk_Curso)
        If incluirNaoFinanciados OrElse lista.Count = 0 Then Return lista

        Dim ids As List(Of Integer) = lista.ConvertAll(Function(x) x.idFormando)
        Dim naoFinanciados As New List(Of Integer)
        For Each f As Formando In (New FormandoCollection()).Where(Formando.Columns.Pk_FormandoFSE, Comparison.In, ids).Load()
            If f.FinanciadoHasValue AndAlso Not f.Financiado Then naoFinanciados.Add(f.Pk_FormandoFSE)
        Next
        Return lista.FindAll(Function(x) Not naoFinanciados.Contains(x.idFormando))
    End Function

End Class
End Namespace
