' Fills the shared report school data (name, contacts, address and the logo slots) from services,
' either on demand through Refresh or lazily through Load. Load fetches only when forced or when
' the stored school name is null or empty, so Refresh always fetches again. FillEscola reads the
' logo settings and the school record, then looks up the school's postal code. It clears every
' logo slot and then assigns the slots from each logo's print flag and position code.
Imports MilaLia.Core.Extensions
Imports Relatorios.FSE.Enums

Public Class InitRepo

    Public Shared Sub Refresh()
        Load(True)
    End Sub

    Public Shared Sub Load(Optional force As Boolean = False)
        ' The school name works as the loaded marker, so if NomeImpressao comes back empty, every
        ' later Load fetches again.
        If force OrElse Relatorios.FSE.DadosComuns.Escola.Nome.NullOrEmpty Then
            FillEscola()
        End If
    End Sub
    Private Shared Sub FillEscola()

        Dim servImg As New InovarServices.EnsinoBasico.ImagensService
        Dim servEscolas As New InovarServices.GLOBAL_.EscolaService
        Dim servApi As New InovarServices.GLOBAL_.MISI.CodigoPostalService


        ' Both services are called with the fixed key 1, so only that single school record and
        ' logo set are ever used.
        Dim imgData = servImg.DaLogotiposRelatoriosByte(1)
        Dim escola = servEscolas.TryGetDadosEscola(1)

        ' The postal code record supplies the four-digit part, the three-digit part and the
        ' locality that are used to build Morada below.
        Dim cod = servApi.GetCodigoPostal(escola.Fk_CodigoPostal)

        ' All slots are reset first, so a logo whose print flag is now off does not keep an image
        ' from an earlier fill.
        Relatorios.FSE.DadosComuns.Escola.LogotipoEsquerda = Nothing
        Relatorios.FSE.DadosComuns.Escola.LogotipoDireita = Nothing
        Relatorios.FSE.DadosComuns.Escola.LogotipoCentro = Nothing
        Relatorios.FSE.DadosComuns.Escola.LogotipoEscola = Nothing
        Relatorios.FSE.DadosComuns.Escola.LogotipoSecretariaRegional = Nothing
        Relatorios.FSE.DadosComuns.Escola.LogotipoFundoSocialEuropeu = Nothing

        If imgData.LogotipoEscolaNaImpressao Then
            Relatorios.FSE.DadosComuns.Escola.LogotipoEscola = imgData.Logotipo_Escola

            ' "E" goes to the left slot, "D" to the right slot, and any other code, including an
            ' empty one, goes to the centre.
            If imgData.LogotipoEscola_Posicao = "E" Then
                Relatorios.FSE.DadosComuns.Escola.LogotipoEsquerda = imgData.Logotipo_Escola
            ElseIf imgData.LogotipoEscola_Posicao = "D" Then
                Relatorios.FSE.DadosComuns.Escola.LogotipoDireita = imgData.Logotipo_Escola
            Else
                Relatorios.FSE.DadosComuns.Escola.LogotipoCentro = imgData.Logotipo_Escola
            End If
        End If

        ' The ministry logo is applied after the school logo, so it overwrites a slot they share.
        ' An unknown code fills no slot, but LogotipoSecretariaRegional is still set.
        If imgData.LogotipoMinisterioNaImpressao Then
            Relatorios.FSE.DadosComuns.Escola.LogotipoSecretariaRegional = imgData.Logotipo_ME
            If imgData.Logotipo_ME_Posicao = "E" Then
                Relatorios.FSE.DadosComuns.Escola.LogotipoEsquerda = imgData.Logotipo_ME
            ElseIf imgData.Logotipo_ME_Posicao = "C" Then
                Relatorios.FSE.DadosComuns.Escola.LogotipoCentro = imgData.Logotipo_ME
            ElseIf imgData.Logotipo_ME_Posicao = "D" Then
                Relatorios.FSE.DadosComuns.Escola.LogotipoDireita = imgData.Logotipo_ME
            End If
        End If

        ' This logo gets no slot, only a Posicao value. Since that position is never reset above,
        ' an unknown code keeps the previous value.
        If imgData.LogotipoFundoSocialEuropeuNaImpressao Then
            Relatorios.FSE.DadosComuns.Escola.LogotipoFundoSocialEuropeu = imgData.Logotipo_FundoSocialEuropeu

            If imgData.Logotipo_FundoSocialEuropeu_Posicao = "E" Then
                Relatorios.FSE.DadosComuns.Escola.PosicaoLogotipoFundoSocialEuropeu = Posicao.Esquerda
            ElseIf imgData.Logotipo_FundoSocialEuropeu_Posicao = "C" Then
                Relatorios.FSE.DadosComuns.Escola.PosicaoLogotipoFundoSocialEuropeu = Posicao.Centro
            ElseIf imgData.Logotipo_FundoSocialEuropeu_Posicao = "D" Then
                Relatorios.FSE.DadosComuns.Escola.PosicaoLogotipoFundoSocialEuropeu = Posicao.Direita
            End If
        End If

        Relatorios.FSE.DadosComuns.Escola.Email = escola.Email
        Relatorios.FSE.DadosComuns.Escola.Fax = escola.Fax
        ' Example: Morada "Rua A" with code 1000/100 in Lisboa gives "Rua A - 1000-100 Lisboa".
        Relatorios.FSE.DadosComuns.Escola.Morada = "{0} - {1}-{2} {3}".FormatWith(escola.Morada, cod.Codigo4Dig, cod.Codigo3Dig, cod.Localidade)
        Relatorios.FSE.DadosComuns.Escola.Nome = escola.NomeImpressao
        Relatorios.FSE.DadosComuns.Escola.Telefone = escola.Telefone
    End Sub


End Class
