Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions

    Public Module Enum_Extensions

        ''' <summary>The text of the value's Description attribute, else the value's name.</summary>
        <Extension()>
        Public Function GetDescription(e As [Enum]) As String
            ' For a value with no declared member of its own, such as combined flags, ToString
            ' yields no field name. f is then Nothing and the text of ToString is returned.
            Dim f = e.GetType().GetField(e.ToString())
            Dim a = If(f Is Nothing, Nothing, CType(Attribute.GetCustomAttribute(f, GetType(DescriptionAttribute)), DescriptionAttribute))
            Return If(a Is Nothing, e.ToString(), a.Description)
        End Function

    End Module

End Namespace
