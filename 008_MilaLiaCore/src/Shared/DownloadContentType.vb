Namespace MilaLia.Core.Shared

    ''' <summary>
    ''' How a file sent with SendFile reaches the user: its MIME type, or inline/attachment.
    ''' The first values keep the numbers of the application's own DownloadContentType
    ''' (OctetStream 0, Excel 1, Word 2, Txt 3), so a value converted between them keeps its meaning.
    ''' </summary>
    Public Enum DownloadContentType
        OctetStream = 0
        Excel = 1
        Word = 2
        Txt = 3
        Pdf = 4
        Xml = 5
        Excel2 = 6
        Inline = 7
        Attachment = 8
    End Enum

End Namespace
