Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions.Collections

    Public Module Dictionaries

        ''' <summary>The value of the key, or the default when the key is missing.</summary>
        <Extension()>
        Public Function [Try](Of TKey, TValue)(d As Dictionary(Of TKey, TValue), key As TKey, [default] As TValue) As TValue
            Dim v As TValue
            If key IsNot Nothing AndAlso d.TryGetValue(key, v) Then Return v
            Return [default]
        End Function

    End Module

End Namespace
