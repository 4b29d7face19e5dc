' Stand-in for the school-management suite's accounting library (ContabilidadeDAL): SEPA credit
' transfer files (ISO 20022 pain.001.001.03) paying a list of payees from the school's account.
Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports ContabilidadeDAL.DALDTOs

Namespace ContabilidadeDAL.DAL

    Public Class SepaService

        Private Const Ns As String = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"

        ''' <summary>
        ''' Writes the transfer file: one payment from the school's IBAN/BIC, executed on DataExecucao,
        ''' with one transfer per payee (name, _IBAN, _SWIFT, the amount in Observacoes_Fornecedor).
        ''' Returns the problems found, one a line, or "" when the file was written and is valid
        ''' against the schema at CaminhoXSD.
        ''' </summary>
        Public Function BuildXml_SEPA(NIFEscola As String, Referencia As String, IBANEscola As String, BICEscola As String, DataExecucao As Date, Valores As List(Of DTOFornecedor),
                                      Ficheiro As String, CaminhoXSD As String, NumeroFicheiro As Integer, Urgente As Boolean) As String
            Return Escreve(NIFEscola, NIFEscola, Referencia, IBANEscola, BICEscola, DataExecucao, Valores, Ficheiro, CaminhoXSD, NumeroFicheiro & "-" & Now.ToString("yyyyMMddHHmmss"), Urgente)
        End Function

        ''' <summary>
        ''' As BuildXml_SEPA, for the State Treasury (DGT): the school is identified by its DGT code
        ''' and the message by that code and the file number the user gave.
        ''' </summary>
        Public Function BuildXml_SEPA_DGT(NIFEscola As String, Referencia As String, IBANEscola As String, BICEscola As String, DataExecucao As Date, Valores As List(Of DTOFornecedor),
                                          Ficheiro As String, CaminhoXSD As String, NumeroFicheiro As Integer, Urgente As Boolean, CodigoDGT As String, NumeroDGT As String) As String
            Return Escreve(NIFEscola, CodigoDGT.Trim, Referencia, IBANEscola, BICEscola, DataExecucao, Valores, Ficheiro, CaminhoXSD, CodigoDGT.Trim & NumeroDGT.Trim & "-" & NumeroFicheiro, Urgente)
        End Function

        Private Shared Function Limpa(texto As String) As String
            Return If(texto, "").Replace(" ", "").Replace(".", "").Replace("-", "").Replace(",", "").ToUpperInvariant()
        End Function

        Private Shared Function Corta(texto As String, max As Integer) As String
            Dim t = If(texto, "").Trim
            Return If(t.Length > max, t.Substring(0, max), t)
        End Function

        Private Function Escreve(NIFEscola As String, IdOrdenante As String, Referencia As String, IBANEscola As String, BICEscola As String, DataExecucao As Date, Valores As List(Of DTOFornecedor),
                                 Ficheiro As String, CaminhoXSD As String, IdMensagem As String, Urgente As Boolean) As String
            Dim erros As New List(Of String)
            Dim montantes As New List(Of Decimal)
            For Each v In Valores
                Dim montante As Decimal
                If Not Decimal.TryParse(v.Observacoes_Fornecedor, NumberStyles.Number, CultureInfo.CurrentCulture, montante) OrElse montante <= 0 Then erros.Add(v.Nome_Fornecedor & ": valor inválido.")
                If Limpa(v._IBAN).Length < 15 Then erros.Add(v.Nome_Fornecedor & ": IBAN inválido.")
                montantes.Add(Math.Round(montante, 2))
            Next
            If Limpa(IBANEscola).Length < 15 Then erros.Add("IBAN da escola inválido.")
            If erros.Any Then Return String.Join(vbNewLine, erros)

            Dim total = montantes.Sum()
            Dim conf As New XmlWriterSettings With {.Indent = True, .Encoding = New Text.UTF8Encoding(False)}
            Using w = XmlWriter.Create(Ficheiro, conf)
                w.WriteStartElement("Document", Ns)
                w.WriteStartElement("CstmrCdtTrfInitn")
                w.WriteStartElement("GrpHdr")
                w.WriteElementString("MsgId", Corta(IdMensagem, 35))
                w.WriteElementString("CreDtTm", Now.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture))
                w.WriteElementString("NbOfTxs", Valores.Count.ToString(CultureInfo.InvariantCulture))
                w.WriteElementString("CtrlSum", total.ToString("0.00", CultureInfo.InvariantCulture))
                Parte(w, "InitgPty", Referencia, IdOrdenante)
                w.WriteEndElement()

                w.WriteStartElement("PmtInf")
                w.WriteElementString("PmtInfId", Corta(IdMensagem, 35))
                w.WriteElementString("PmtMtd", "TRF")
                w.WriteElementString("NbOfTxs", Valores.Count.ToString(CultureInfo.InvariantCulture))
                w.WriteElementString("CtrlSum", total.ToString("0.00", CultureInfo.InvariantCulture))
                w.WriteStartElement("PmtTpInf")
                w.WriteElementString("InstrPrty", If(Urgente, "HIGH", "NORM"))
                w.WriteStartElement("SvcLvl") : w.WriteElementString("Cd", "SEPA") : w.WriteEndElement()
                w.WriteEndElement()
                w.WriteElementString("ReqdExctnDt", DataExecucao.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                Parte(w, "Dbtr", Referencia, NIFEscola)
                Conta(w, "DbtrAcct", IBANEscola)
                Agente(w, "DbtrAgt", BICEscola)
                w.WriteElementString("ChrgBr", "SLEV")
                For i As Integer = 0 To Valores.Count - 1
                    Dim v = Valores(i)
                    w.WriteStartElement("CdtTrfTxInf")
                    w.WriteStartElement("PmtId") : w.WriteElementString("EndToEndId", Corta(IdMensagem & "-" & (i + 1), 35)) : w.WriteEndElement()
                    w.WriteStartElement("Amt")
                    w.WriteStartElement("InstdAmt") : w.WriteAttributeString("Ccy", "EUR") : w.WriteString(montantes(i).ToString("0.00", CultureInfo.InvariantCulture)) : w.WriteEndElement()
                    w.WriteEndElement()
                    Agente(w, "CdtrAgt", v._SWIFT)
                    Parte(w, "Cdtr", v.Nome_Fornecedor, Nothing)
                    Conta(w, "CdtrAcct", v._IBAN)
                    If Not String.IsNullOrWhiteSpace(Referencia) Then
                        w.WriteStartElement("RmtInf") : w.WriteElementString("Ustrd", Corta(Referencia, 140)) : w.WriteEndElement()
                    End If
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
            End Using

            Return Valida(Ficheiro, CaminhoXSD)
        End Function

        Private Shared Sub Parte(w As XmlWriter, elemento As String, nome As String, id As String)
            w.WriteStartElement(elemento)
            If Not String.IsNullOrWhiteSpace(nome) Then w.WriteElementString("Nm", Corta(nome, 70))
            If Not String.IsNullOrWhiteSpace(id) Then
                w.WriteStartElement("Id") : w.WriteStartElement("OrgId") : w.WriteStartElement("Othr")
                w.WriteElementString("Id", Corta(id, 35))
                w.WriteEndElement() : w.WriteEndElement() : w.WriteEndElement()
            End If
            w.WriteEndElement()
        End Sub

        Private Shared Sub Conta(w As XmlWriter, elemento As String, iban As String)
            w.WriteStartElement(elemento) : w.WriteStartElement("Id") : w.WriteElementString("IBAN", Limpa(iban)) : w.WriteEndElement() : w.WriteEndElement()
        End Sub

        Private Shared Sub Agente(w As XmlWriter, elemento As String, bic As String)
            w.WriteStartElement(elemento) : w.WriteStartElement("FinInstnId")
            If Not String.IsNullOrWhiteSpace(bic) Then w.WriteElementString("BIC", Limpa(bic))
            w.WriteEndElement() : w.WriteEndElement()
        End Sub

        ''' <summary>The schema's complaints about the file; the schema path may use either separator.</summary>
        Private Shared Function Valida(ficheiro As String, caminhoXSD As String) As String
            Dim xsd = If(File.Exists(caminhoXSD), caminhoXSD, caminhoXSD.Replace("\"c, Path.DirectorySeparatorChar))
            If Not File.Exists(xsd) Then Return "Não foi encontrado o esquema de validação " & caminhoXSD
            Dim erros As New List(Of String)
            Dim conf As New XmlReaderSettings With {.ValidationType = ValidationType.Schema}
            conf.Schemas.Add(Ns, xsd)
            AddHandler conf.ValidationEventHandler, Sub(s, e) erros.Add(e.Message)
            Using r = XmlReader.Create(ficheiro, conf)
                While r.Read()
                End While
            End Using
            Return String.Join(vbNewLine, erros)
        End Function

    End Class

End Namespace
