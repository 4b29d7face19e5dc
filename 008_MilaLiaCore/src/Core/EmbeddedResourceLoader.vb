Imports System.IO
Imports System.Reflection

Namespace MilaLia.Core

    ''' <summary>Reads files embedded in the program's assemblies.</summary>
    Public NotInheritable Class EmbeddedResourceLoader

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The bytes of the first manifest resource, in the loaded assemblies (the calling one first),
        ''' whose name ends with name (for example "ManualFSE.pdf" finds "ProjectosFSE.Web.ManualFSE.pdf").
        ''' </summary>
        Public Shared Function LoadEmbeddedBytes(name As String) As Byte()
            Dim assemblies As New List(Of Assembly) From {Assembly.GetCallingAssembly()}
            assemblies.AddRange(AppDomain.CurrentDomain.GetAssemblies().Where(Function(a) Not a.IsDynamic AndAlso Not assemblies.Contains(a)))
            For Each a In assemblies
                Dim resource As String = a.GetManifestResourceNames().FirstOrDefault(Function(r) r.EndsWith(name, StringComparison.OrdinalIgnoreCase))
                If resource Is Nothing Then Continue For
                Using s As Stream = a.GetManifestResourceStream(resource)
                    Using ms As New MemoryStream()
                        s.CopyTo(ms)
                        Return ms.ToArray()
                    End Using
                End Using
            Next
            Throw New FileNotFoundException("No embedded resource ends with " & name & ".", name)
        End Function

    End Class

End Namespace
