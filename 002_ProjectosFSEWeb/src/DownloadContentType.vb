''' <summary>
''' Names download content kinds; Excel and Txt are aliases with the same values as MicrosoftExcel
''' and PlainText.
''' </summary>
Public Enum DownloadContentType
    OctetStream
    MicrosoftExcel
    MicrosoftWord
    PlainText
    Pdf
    Xml
    Excel = MicrosoftExcel
    Txt = PlainText
End Enum
