' A flat view row filled by setting properties, since there is no constructor. Most money, hour
' and total figures are held as String, so any arithmetic needs parsing first. Only nifFormador,
' horasProjecto and horasImputadas are Integer.
Namespace Dto
Public Class DocumentoVencimentoView

    Public Property idDocumento As Integer
    Public Property processo As String
    Public Property nomeFormador As String
    Public Property nifFormador As Integer
    Public Property valorRemuneracao As String
    Public Property horasRemuneracao As String
    Public Property remuneracaoHora As String
    Public Property remuneracaoProjecto As String
    Public Property horasProjecto As Integer
    Public Property valorRemuneracaoImputado As String
    Public Property percentagemImputacao As String
    Public Property horasImputadas As Integer
    Public Property remuneracaoHoraImputacao As String
    Public Property subrubrica As String
    Public Property observacoes As String
    Public Property numeroFolhaVencimentos As String
    Public Property totalAbonos As String
    Public Property valorTotalRemuneracoes As String
    Public Property valorTotalImputacoes As String
    Public Property totalHorasImputadas As String
    Public Property valorTotalDespesas As String
    Public Property valorTotalParaImputacoes As String
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Public Property marcado As Boolean

End Class
End Namespace
