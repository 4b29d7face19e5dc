' Dialog that lets the user pick an annual or triennial project type and runs the callback
' registered for that choice.
Imports MilaLia.Core.Web

Public Class JTipoProjeto
    Inherits FormBase

    Dim actionTri As Action
    Dim actionAno As Action

    ''' <summary>
    ''' Call this before btEscolher is clicked, or the chosen action is Nothing; the annual action
    ''' comes first.
    ''' </summary>
    Sub Populate(actAnual As Action, actTrienal As Action)
        actionTri = actTrienal
        actionAno = actAnual
    End Sub

    Private Sub btEscolher_Click(sender As Object, e As EventArgs) Handles btEscolher.Click
        Me.Close()
        Me.Dispose()
        If rbtAnual.Checked = True Then
            actionAno.Invoke()
        End If
        If rbtTrienal.Checked = True Then
            actionTri.Invoke()
        End If


    End Sub
End Class
