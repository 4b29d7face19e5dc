Imports System.Reflection
Imports Microsoft.VisualBasic.CompilerServices

Namespace MilaLia.Core.Extensions

    ''' <summary>Reads members by name and converts values, for the list and table extensions.</summary>
    Friend Module Values

        ''' <summary>
        ''' The value of the property or field called name (case-insensitive) of the item, or of its
        ''' column of that name when the item is a data row or a record that reads columns by name.
        ''' </summary>
        Friend Function ValueOf(item As Object, name As String) As Object
            If item Is Nothing Then Return Nothing
            Dim row As DataRow = TryCast(item, DataRow)
            If row IsNot Nothing Then Return row(name)
            Dim t As Type = item.GetType()
            Const flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim p As PropertyInfo = t.GetProperty(name, flags, Nothing, Nothing, Type.EmptyTypes, Nothing)
            If p IsNot Nothing Then Return p.GetValue(item, Nothing)
            Dim f As FieldInfo = t.GetField(name, flags)
            If f IsNot Nothing Then Return f.GetValue(item)
            Dim m As MethodInfo = t.GetMethod("GetColumnValue", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(String)}, Nothing)
            If m IsNot Nothing AndAlso Not m.IsGenericMethodDefinition Then Return m.Invoke(item, {name})
            Throw New MissingMemberException(t.FullName, name)
        End Function

        ''' <summary>The value converted to T as Visual Basic converts it; Nothing and DBNull give the default.</summary>
        Friend Function ConvertTo(Of T)(value As Object, [default] As T) As T
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return [default]
            If TypeOf value Is T Then Return DirectCast(value, T)
            Dim target As Type = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
            If target.IsEnum Then Return DirectCast([Enum].ToObject(target, Conversions.ToLong(value)), T)
            Return DirectCast(Conversions.ChangeType(value, target), T)
        End Function

    End Module

End Namespace
