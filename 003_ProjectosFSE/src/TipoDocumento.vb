''' <summary>
''' Kinds of document, numbered explicitly so each keeps a fixed integer value.
''' </summary>
Public Enum TipoDocumento
    Bolsa = 0
    Alimentacao = 1
    Transportes = 2
    Material = 3
    Alojamento = 4
    OutrosEncargos = 5
End Enum
