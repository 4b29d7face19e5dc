Imports Telerik.Reporting

''' <summary>
''' What every report does the same way: the school's common data and its subreports.
''' </summary>
Friend Module Utils

    ''' <summary>
    ''' Fills the items a report names for the school's common data: the header slots
    ''' pbLogoEsquerda, pbLogoCentral and pbLogoDireita get the logos of their slot, and then the
    ''' European Social Fund logo (when there is one) replaces the logo of the slot its position
    ''' names; the footer's pbLogoRodape gets the regional secretariat's logo, txtEscolaLicenciada
    ''' the school's name and txtEmpresa its address and contacts. Items the report lacks are
    ''' skipped.
    ''' </summary>
    Public Sub SetDadosComuns(report As Report)
        SetValor(report, "pbLogoEsquerda", DadosComuns.Escola.LogotipoEsquerda)
        SetValor(report, "pbLogoCentral", DadosComuns.Escola.LogotipoCentro)
        SetValor(report, "pbLogoDireita", DadosComuns.Escola.LogotipoDireita)

        If DadosComuns.Escola.LogotipoFundoSocialEuropeu IsNot Nothing Then
            Dim slot = {"pbLogoEsquerda", "pbLogoCentral", "pbLogoDireita"}(DadosComuns.Escola.PosicaoLogotipoFundoSocialEuropeu)
            SetValor(report, slot, DadosComuns.Escola.LogotipoFundoSocialEuropeu)
        End If

        SetValor(report, "pbLogoRodape", DadosComuns.Escola.LogotipoSecretariaRegional)
        SetValor(report, "txtEscolaLicenciada", DadosComuns.Escola.Nome)

        ' For example "Rua A - 1234-567 Vila | Tel. 210000000 | Fax 210000001 | escola@exemplo.pt";
        ' empty parts are left out.
        Dim contactos As New List(Of String)
        If Not String.IsNullOrEmpty(DadosComuns.Escola.Morada) Then contactos.Add(DadosComuns.Escola.Morada)
        If Not String.IsNullOrEmpty(DadosComuns.Escola.Telefone) Then contactos.Add("Tel. " & DadosComuns.Escola.Telefone)
        If Not String.IsNullOrEmpty(DadosComuns.Escola.Fax) Then contactos.Add("Fax " & DadosComuns.Escola.Fax)
        If Not String.IsNullOrEmpty(DadosComuns.Escola.Email) Then contactos.Add(DadosComuns.Escola.Email)
        SetValor(report, "txtEmpresa", String.Join(" | ", contactos))
    End Sub

    ''' <summary>
    ''' Makes the subreport item show the given report.
    ''' </summary>
    Public Sub SetSubReport(subReportItem As SubReport, report As Report)
        subReportItem.ReportSource = New InstanceReportSource With {.ReportDocument = report}
    End Sub

    Private Sub SetValor(report As Report, nome As String, valor As Object)
        For Each item In report.Items.Find(nome, True)
            If TypeOf item Is PictureBox Then
                CType(item, PictureBox).Value = valor
            ElseIf TypeOf item Is TextItemBase Then
                CType(item, TextItemBase).Value = CStr(valor)
            End If
        Next
    End Sub

End Module
