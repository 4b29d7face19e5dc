''' <summary>
''' Requires two read-only string properties and a parameterless Print action from each implementer.
''' </summary>
Public Interface IAmReportButton

    ReadOnly Property NomeExtensoRelatorio As String

    ReadOnly Property NomeReduzidoRelatorio As String
    Sub Print()

End Interface
