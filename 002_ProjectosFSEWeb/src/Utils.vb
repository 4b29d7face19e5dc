Imports System.Globalization
Imports System.IO
Imports ProjectosFSE.DAL

''' <summary>
''' The application's own helpers, called as Utils.X from the screens.
''' </summary>
Public Module Utils

    Private ReadOnly CulturaPT As New CultureInfo("pt-PT")

    ''' <summary>
    ''' Nothing, DBNull and text that is no number give 0. A point is read as the decimal comma.
    ''' </summary>
    Public Function CDouble(ByVal valor As Object) As Double
        If valor Is Nothing OrElse IsDBNull(valor) Then Return 0
        Dim resultado As Double
        If Double.TryParse(CStr(valor).Trim().Replace(".", ","), NumberStyles.Number, CulturaPT, resultado) Then Return resultado
        Return 0
    End Function

    Public Function CInteger(ByVal valor As Object) As Integer
        Return CInt(Math.Truncate(CDouble(valor)))
    End Function

    ''' <summary>
    ''' The value, or valorPorDefeito when it is Nothing.
    ''' </summary>
    Public Function TryGetValue(Of T)(ByVal valor As T, ByVal valorPorDefeito As T) As T
        If valor Is Nothing Then Return valorPorDefeito
        Return valor
    End Function

    Public Function TemRegular() As Boolean
        Return ApplicationHelper.GetFromApplication.TemCEF
    End Function

    Public Function TemProfissional() As Boolean
        Return ApplicationHelper.GetFromApplication.TemProfissional
    End Function

    Public Function TemEfa() As Boolean
        Return ApplicationHelper.GetFromApplication.TemEFA
    End Function

    ''' <summary>
    ''' The installation settings know no recurrent-education module, so it is never present.
    ''' </summary>
    Public Function TemRecorrente() As Boolean
        Return False
    End Function

    Public Function DaNomeEscola() As String
        Return ApplicationHelper.GetFromApplication.NomeEscola
    End Function

    ''' <summary>
    ''' The minor version with three digits, as the database versions write it (2016.023).
    ''' </summary>
    Public Function DaMinorVersion(ByVal minor As Integer) As String
        Return CStr(minor).PadLeft(3, "0"c)
    End Function

    Public Function DaVersaoBaseDados(ByVal idEscola As Integer) As Integer
        Return New ActualizacoesService().DaVersaoBaseDados(idEscola)
    End Function

    Public Function GetBaseURL() As String
        Dim pedido = System.Web.HttpContext.Current.Request
        Return pedido.Url.GetLeftPart(UriPartial.Authority) & pedido.ApplicationPath
    End Function

    ''' <summary>
    ''' The program's folder, ending in a separator.
    ''' </summary>
    Public Function GetPhysicalWebPath(ByVal controlo As Object) As String
        Return UtilService.GetPhysicalWebPath(controlo)
    End Function

    ''' <summary>
    ''' A working folder per user under the program's folder, created when missing.
    ''' </summary>
    Public Function GetPhysicalWebPathPastaTemporaria(ByVal controlo As Object, ByVal idUtilizador As Integer) As String
        Dim pasta As String = Path.Combine(GetPhysicalWebPath(controlo), "Temp", CStr(idUtilizador)) & Path.DirectorySeparatorChar
        VerificaExisteDirectoriaECria(pasta)
        Return pasta
    End Function

    Public Sub VerificaExisteDirectoriaECria(ByVal caminho As String)
        If Not Directory.Exists(caminho) Then Directory.CreateDirectory(caminho)
    End Sub

    ''' <summary>
    ''' Age in whole years on the 15th of September of the current year.
    ''' </summary>
    Public Function AgeOn15September(ByVal dataNascimento As Date) As Integer
        Dim referencia As New Date(Date.Today.Year, 9, 15)
        Dim idade As Integer = referencia.Year - dataNascimento.Year
        If dataNascimento.AddYears(idade) > referencia Then idade -= 1
        Return idade
    End Function

    ''' <summary>
    ''' 1900-01-01 (no document) and an empty date give valor; any other date its text.
    ''' </summary>
    Public Function IfDefaultDataReturnVal(ByVal data As Date, ByVal valor As String) As String
        If data = Nothing OrElse data = New Date(1900, 1, 1) Then Return valor
        Return data.ToShortDateString()
    End Function

    ''' <summary>
    ''' A warning in the box that fits long texts.
    ''' </summary>
    Public Sub AdaptedWarnings(ByVal mensagem As String, ByVal titulo As String)
        Dim msgBox As New MyAdaptedMessageBox
        msgBox.TituloMensagem = titulo
        msgBox.ConteudoMensagem = mensagem
        msgBox.PopulateForm()
        msgBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' The rule of a text box that takes a positive number with up to two decimals.
    ''' </summary>
    Public Function PositiveDecimal() As Text.RegularExpressions.Regex
        Return UtilService.PositiveDecimal()
    End Function

    ''' <summary>
    ''' The rule of a text box that takes a whole positive number.
    ''' </summary>
    Public Function PositiveInteger() As Text.RegularExpressions.Regex
        Return New Text.RegularExpressions.Regex("^\d+$")
    End Function

    ''' <summary>
    ''' As PositiveInteger, but the box may also stay empty.
    ''' </summary>
    Public Function PositiveIntegerComVazios() As Text.RegularExpressions.Regex
        Return New Text.RegularExpressions.Regex("^\d*$")
    End Function

    ''' <summary>
    ''' One PDF with the pages of every PDF of the list, in the list's order.
    ''' </summary>
    Public Function JuntarVariosPDFsNumSo(ByVal controlo As Object, ByVal pdfs As List(Of Stream)) As Byte()
        Using documento As New PdfSharpCore.Pdf.PdfDocument()
            For Each pdf As Stream In pdfs
                pdf.Position = 0
                Using origem As PdfSharpCore.Pdf.PdfDocument = PdfSharpCore.Pdf.IO.PdfReader.Open(pdf, PdfSharpCore.Pdf.IO.PdfDocumentOpenMode.Import)
                    For Each pagina As PdfSharpCore.Pdf.PdfPage In origem.Pages
                        documento.AddPage(pagina)
                    Next
                End Using
            Next
            Using saida As New MemoryStream()
                documento.Save(saida, False)
                Return saida.ToArray()
            End Using
        End Using
    End Function

End Module
