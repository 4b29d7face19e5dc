''' <summary>
''' One line of the report list (JListagemRelatorios): the report's short code, its full name and
''' the report button that prints it.
''' </summary>
Public Class Relatorio

    Public Property Codigo As String
    Public Property Nome As String
    Public Property Printer As IAmReportButton

    Public Sub New(printer As IAmReportButton)
        Me.Printer = printer
        Me.Codigo = printer.NomeReduzidoRelatorio
        Me.Nome = printer.NomeExtensoRelatorio
    End Sub

End Class
