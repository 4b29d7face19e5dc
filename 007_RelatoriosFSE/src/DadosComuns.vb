Imports Relatorios.FSE.Enums

''' <summary>
''' Data that every report shares, loaded once by the application.
''' </summary>
Public Class DadosComuns

    ''' <summary>
    ''' The school the reports are printed for: its name and contacts for the footer, and the logos
    ''' (image bytes) for the header slots and the footer.
    ''' </summary>
    Public Class Escola
        Public Shared Property Nome As String
        Public Shared Property Morada As String
        Public Shared Property Email As String
        Public Shared Property Fax As String
        Public Shared Property Telefone As String

        Public Shared Property LogotipoEscola As Byte()
        Public Shared Property LogotipoEsquerda As Byte()
        Public Shared Property LogotipoCentro As Byte()
        Public Shared Property LogotipoDireita As Byte()
        Public Shared Property LogotipoSecretariaRegional As Byte()
        Public Shared Property LogotipoFundoSocialEuropeu As Byte()
        ''' <summary>
        ''' The header slot that shows LogotipoFundoSocialEuropeu.
        ''' </summary>
        Public Shared Property PosicaoLogotipoFundoSocialEuropeu As Posicao
    End Class

End Class
