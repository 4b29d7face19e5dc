Imports System.IO
Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions

    Public Module Images

        ''' <summary>The image held in the bytes (any format System.Drawing reads).</summary>
        <Extension()>
        Public Function ToImage(bytes As Byte()) As Image
            ' The stream is kept open: a GDI+ image reads from it for as long as it lives.
            Return Image.FromStream(New MemoryStream(bytes))
        End Function

    End Module

End Namespace
