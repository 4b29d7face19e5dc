Imports System.IO
Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions

    Public Module Streams

        ''' <summary>The rest of the stream, read to its end.</summary>
        <Extension()>
        Public Function ToByteArray(s As Stream) As Byte()
            ' The 81920-byte buffer is the same as the default that Stream.CopyTo uses.
            Return s.ToByteArray(81920)
        End Function

        <Extension()>
        Public Function ToByteArray(s As Stream, bufferSize As Integer) As Byte()
            ' For a MemoryStream, ToArray copies straight from its buffer and returns the whole
            ' contents whatever its Position. Any other stream is read from its current position
            ' to its end into a temporary MemoryStream.
            Dim ms As MemoryStream = TryCast(s, MemoryStream)
            If ms IsNot Nothing Then Return ms.ToArray()
            Using copy As New MemoryStream()
                ' CopyTo throws ArgumentOutOfRangeException when bufferSize is zero or negative.
                s.CopyTo(copy, bufferSize)
                Return copy.ToArray()
            End Using
        End Function

    End Module

End Namespace
