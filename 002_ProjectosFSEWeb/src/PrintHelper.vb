Imports Gizmox.WebGUI.Forms

''' <summary>
''' Lists the reports of a report bar ("?" button of BarraImpressoes) so one can be printed from
''' the list.
''' </summary>
Public Class PrintHelper

    ''' <summary>
    ''' Every report button found among the controls, at any depth, becomes a line of
    ''' JListagemRelatorios; a double-click there prints it.
    ''' </summary>
    Public Shared Sub ListagemRelatorios(controlos As Control.ControlCollection)
        Dim lista As New List(Of Relatorio)
        JuntaRelatorios(controlos, lista)

        If lista.Count = 0 Then
            MyMsg.W("Não existem relatórios disponíveis.")
            Exit Sub
        End If

        Dim f As New JListagemRelatorios
        f.PopulateForm(lista)
        f.ShowDialog()
    End Sub

    Private Shared Sub JuntaRelatorios(controlos As Control.ControlCollection, lista As List(Of Relatorio))
        For Each c As Control In controlos
            If TypeOf c Is IAmReportButton Then
                lista.Add(New Relatorio(DirectCast(c, IAmReportButton)))
            ElseIf c.HasChildren Then
                JuntaRelatorios(c.Controls, lista)
            End If
        Next
    End Sub

End Class
