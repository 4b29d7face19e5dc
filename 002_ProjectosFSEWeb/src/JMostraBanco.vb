' Clears DG and adds one row per BancoDeHoras record fetched for the active project, the given
' year and month, and the passed dictionary's keys.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Extensions

Public Class JMostraBanco

    Public Sub Populate(listaFormadoresParaAcumulados As Dictionary(Of Integer, String), ano As Integer, mes As Integer)
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
        ' Only the dictionary keys are sent; its string values go unused.
        Dim dic As Dictionary(Of String, List(Of BancoDeHoras)) = BDConnFunctionsDocFormador.GetAcumuladosAnterior(SessionData.ProjectoActivo.Pk_Projecto, ano, mes, listaFormadoresParaAcumulados.Keys.ToList)
        ' Clearing first makes repeated calls replace rows rather than append.
        DG.Clear()
        For Each d In dic
            For Each b In d.Value
                DG.Rows.Add(d.Key, b.Ano, UtilService.NomeDoMes(b.Meses), b.NumHoras)
            Next
        Next
    End Sub
End Class
