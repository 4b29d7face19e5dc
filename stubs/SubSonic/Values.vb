' Stands in for SubSonic 2's value handling: converts what SQLite returns (Int64, Double, text
' dates) to the types the record properties ask for.
Imports System.Globalization

Friend Module Values
    Private ReadOnly DateFormats As String() = {
        "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
        "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd",
        "d-M-yyyy", "d-M-yyyy H:mm:ss", "d/M/yyyy", "d/M/yyyy H:mm:ss", "d.M.yyyy"}

    Friend Function ChangeType(value As Object, target As Type) As Object
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
        target = If(Nullable.GetUnderlyingType(target), target)
        If target.IsInstanceOfType(value) Then Return value
        If target Is GetType(DateTime) AndAlso TypeOf value Is String Then
            Dim d As DateTime
            If DateTime.TryParseExact(CStr(value).Trim(), DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End If
        If target Is GetType(Boolean) AndAlso TypeOf value Is String Then
            Dim b As Boolean
            If Boolean.TryParse(CStr(value), b) Then Return b
        End If
        If target.IsEnum Then Return [Enum].ToObject(target, Convert.ToInt64(value, CultureInfo.InvariantCulture))
        Return Convert.ChangeType(value, target, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Int16 and Byte widen to Integer, Single widens to Double, and Guid or any type not listed
    ''' comes out as String. SubSonic 2 gives each of these DbTypes its own CLR type.
    ''' </summary>
    Friend Function ClrType(type As DbType) As Type
        Select Case type
            Case DbType.Int32, DbType.Int16, DbType.Byte : Return GetType(Integer)
            Case DbType.Int64 : Return GetType(Long)
            Case DbType.Double, DbType.Single : Return GetType(Double)
            Case DbType.Decimal, DbType.Currency : Return GetType(Decimal)
            Case DbType.Boolean : Return GetType(Boolean)
            Case DbType.DateTime, DbType.Date : Return GetType(DateTime)
            Case DbType.Binary : Return GetType(Byte())
            Case Else : Return GetType(String)
        End Select
    End Function
End Module
