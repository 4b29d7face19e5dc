''' <summary>
''' Keys of the expense document types, as FillWithTipoDocumentoDespesa lists them (3 = "F -
''' Factura"). Integer constants, so a grid combo cell set to one finds its item.
''' </summary>
Public NotInheritable Class TipoDocDespesa
    Public Const Factura As Integer = 3
End Class
