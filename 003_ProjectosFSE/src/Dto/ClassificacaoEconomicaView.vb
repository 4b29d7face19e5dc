Namespace Dto
''' <summary>
''' An economic classification of the accounting budget, as the choice lists show it.
''' </summary>
Public Class ClassificacaoEconomicaView

    Public Property IDClassificacao As Integer
    Public Property Descricao As String
    Public Property PrimeiraParte As String
    Public Property Classificacao As String

    ''' <summary>
    ''' The code followed by its description, the text of a choice list.
    ''' </summary>
    Public ReadOnly Property DesignacaoClassificacao As String
        Get
            Return Classificacao & " - " & Descricao
        End Get
    End Property

    Public Sub New(ByVal idClassificacao As Integer, ByVal descricao As String, ByVal primeiraParte As String, ByVal classificacao As String)
        Me.IDClassificacao = idClassificacao
        Me.Descricao = descricao
        Me.PrimeiraParte = primeiraParte
        Me.Classificacao = classificacao
    End Sub

End Class
End Namespace
