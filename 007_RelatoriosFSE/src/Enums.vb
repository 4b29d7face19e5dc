Namespace Enums

    ''' <summary>
    ''' A place across the report's header: the left, centre or right logo slot.
    ''' </summary>
    Public Enum Posicao
        Esquerda
        Centro
        Direita
    End Enum

End Namespace
