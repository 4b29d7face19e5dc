' Flat row for one trainee document's imputation: its identifiers, trainee, sub-rubric, meal,
' ticket and transport figures, and eight sub-rubric value slots. Money and dates are held as
' String, while day counts are Integer. There is no constructor, so each value starts as Nothing
' or 0 until set.
Namespace Dto
Public Class DocumentoFormandoImputacoesView
    Public Property idDocumento As Integer
    Public Property numeroProcessoFormando As Integer
    Public Property nomeFormando As String
    Public Property subrubrica As String
    ''' <summary>
    ''' Amounts are text, so any formatting or parsing back to numbers is left to the code that
    ''' fills or reads the row.
    ''' </summary>
    Public Property valorDocumento As String
    Public Property dataDocumento As String

    Public Property diasAlimentacao As Integer
    Public Property valorDiarioAlimentacao As String
    ''' <summary>
    ''' Not computed from diasAlimentacao and valorDiarioAlimentacao. Because the values are
    ''' strings, nothing here could multiply them anyway.
    ''' </summary>
    Public Property valorTotalAlimentacao As String

    Public Property diasBilhetes As Integer
    Public Property valorDiarioBilhetes As String

    Public Property valorPagoPasse As String
    Public Property valorSubsidioTransporte As String
    Public Property valorTotalTransportes As String

    ''' <summary>
    ''' There are exactly eight fixed slots, numbered 1 to 8. A ninth sub-rubric would need a new
    ''' property.
    ''' </summary>
    Public Property valorSubRubrica1 As String
    Public Property valorSubRubrica2 As String
    Public Property valorSubRubrica3 As String
    Public Property valorSubRubrica4 As String
    Public Property valorSubRubrica5 As String
    Public Property valorSubRubrica6 As String
    Public Property valorSubRubrica7 As String
    Public Property valorSubRubrica8 As String

End Class
End Namespace
