''' <summary>
''' Keys of the payment document types, as FillWithTipoDocumentoPagamento lists them (3 = "TB -
''' Transferência Bancária"). Integer constants, so a grid combo cell set to one finds its item.
''' </summary>
Public NotInheritable Class TipoDocPagamento
    Public Const TransferênciaBancária As Integer = 3
End Class
