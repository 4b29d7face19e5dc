' Builds the yearly list of budget headings for a project. It merges every cost-structure row with
' that project's stored amount summary for the requested year, and falls back to a default entry
' where no summary exists.
Imports System.Linq

Imports ProjectosFSE.Dto

Imports InovarDal
Imports SubSonic

Namespace DAL
Public Class RubricasServices

    Public Function GetAllRubricas(projecto As Projecto, ano As Integer) As List(Of RubricaView)

        Dim resumoCol As New List(Of ResumoMontantesRubrica)

        If projecto IsNot Nothing Then

            ' Loads the project's summaries for all years at once, and the year filter is applied
            ' later in memory. With no project the list stays empty, so every heading gets the
            ' default entry.
            resumoCol = DB.Select().From(ResumoMontantesRubrica.Schema).Where(ResumoMontantesRubrica.Columns.Fk_Projecto).IsEqualTo(projecto.Pk_Projecto).ExecuteAsCollection(Of ResumoMontantesRubricaCollection).ToList()


        End If

        Dim estruturas As RubricaEstruturaCustosCollection = New RubricaEstruturaCustosCollection().Load()
        Dim list As New List(Of RubricaView)
        For Each estrutura In estruturas

            With estrutura

                Dim r = resumoCol.Find(Function(x) x.Fk_RubricaEstruturaCustos = .Pk_RubricaEstruturaCustos And x.Ano = ano)

                If r Is Nothing Then
                    list.Add(New RubricaView(.Pk_RubricaEstruturaCustos, 0, .Designacao, .Rubrica, False, True, "", ano))

                Else
                    With r

                        list.Add(New RubricaView(estrutura.Pk_RubricaEstruturaCustos, .Pk_ResumoMontantesRubrica, estrutura.Designacao, estrutura.Rubrica, r.FSE, r.EmUso, r.ClassificacaoEconomica, .Ano))

                    End With


                End If

            End With
        Next

        Return list


    End Function
End Class

End Namespace
