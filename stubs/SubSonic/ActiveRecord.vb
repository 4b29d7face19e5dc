' Stands in for SubSonic 2's ActiveRecord(Of T): the base of the generated record classes. Values
' are kept by column name; Save, the loads and Delete run plain SQL with parameters.
<Serializable()>
Public MustInherit Class ActiveRecord(Of T As {ActiveRecord(Of T), New})
    Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private _isNew As Boolean = True

    Protected Shared Property BaseSchema As TableSchema.Table

    Protected Shared ReadOnly Property IsSchemaInitialized As Boolean
        Get
            Return BaseSchema IsNot Nothing AndAlso BaseSchema.Columns IsNot Nothing AndAlso BaseSchema.Columns.Count > 0
        End Get
    End Property

    ''' <summary>The table of T; a first instance runs the generated class's schema declaration.</summary>
    Friend Shared Function GetSchema() As TableSchema.Table
        If BaseSchema Is Nothing Then
            Dim first As New T()
        End If
        Return BaseSchema
    End Function

    Public Property IsNew As Boolean
        Get
            Return _isNew
        End Get
        Set(value As Boolean)
            _isNew = value
        End Set
    End Property

    Protected Sub MarkNew()
        _isNew = True
    End Sub

    ''' <summary>
    ''' Column defaults: the column's DefaultSetting when it has one, else the empty value of its
    ''' type for a column that takes no NULL (dates and keys stay unset).
    ''' </summary>
    Protected Sub SetDefaults()
        For Each col As TableSchema.TableColumn In BaseSchema.Columns
            Dim setting As String = If(col.DefaultSetting, "").Trim("("c, ")"c, " "c)
            Dim type As Type = ClrType(col.DataType)
            If setting.Equals("getdate", StringComparison.OrdinalIgnoreCase) Then
                SetColumnValue(col.ColumnName, DateTime.Now)
            ElseIf setting <> "" Then
                SetColumnValue(col.ColumnName, ChangeType(setting.TrimStart("N"c).Trim("'"c), type))
            ElseIf Not col.IsNullable AndAlso Not col.IsPrimaryKey AndAlso type IsNot GetType(DateTime) AndAlso (type.IsValueType OrElse type Is GetType(String)) Then
                SetColumnValue(col.ColumnName, If(type Is GetType(String), "", Activator.CreateInstance(type)))
            End If
        Next
    End Sub

    Protected Sub ForceDefaults()
        SetDefaults()
    End Sub

    Protected Sub LoadByKey(keyID As Object)
        LoadByParam(BaseSchema.PrimaryKey.ColumnName, keyID)
    End Sub

    Protected Sub LoadByParam(columnName As String, paramValue As Object)
        Dim cmd As New QueryCommand("", BaseSchema.Provider.Name)
        cmd.CommandSql = "SELECT * FROM " & BaseSchema.QuotedName & " WHERE [" & columnName & "] = " & cmd.AddParameter(paramValue)
        Dim dt As DataTable = DataService.ExecuteTable(cmd)
        If dt.Rows.Count > 0 Then LoadRow(dt.Rows(0))
    End Sub

    Friend Sub LoadRow(row As DataRow)
        For Each col As DataColumn In row.Table.Columns
            SetColumnValue(col.ColumnName, row(col))
        Next
        _isNew = False
    End Sub

    Public Function GetColumnValue(Of TValue)(columnName As String) As TValue
        Dim value As Object = Nothing
        _values.TryGetValue(columnName, value)
        value = ChangeType(value, GetType(TValue))
        If value Is Nothing Then Return Nothing
        Return DirectCast(value, TValue)
    End Function

    Public Sub SetColumnValue(columnName As String, oValue As Object)
        _values(columnName) = If(TypeOf oValue Is DBNull, Nothing, oValue)
    End Sub

    Public Sub Save()
        Dim ctx As System.Web.HttpContext = System.Web.HttpContext.Current
        Save(If(ctx IsNot Nothing AndAlso ctx.User IsNot Nothing, ctx.User.Identity.Name, ""))
    End Sub

    ''' <summary>
    ''' INSERT when new (the key the database assigns is read back), UPDATE by primary key
    ''' otherwise. CreatedOn/CreatedBy are filled on insert when unset, ModifiedOn/ModifiedBy on
    ''' every save, where the table has them.
    ''' </summary>
    Public Sub Save(userName As String)
        Dim schema As TableSchema.Table = GetSchema()
        If _isNew Then
            If schema.GetColumn("CreatedOn") IsNot Nothing AndAlso GetColumnValue(Of Object)("CreatedOn") Is Nothing Then SetColumnValue("CreatedOn", DateTime.Now)
            If schema.GetColumn("CreatedBy") IsNot Nothing AndAlso GetColumnValue(Of Object)("CreatedBy") Is Nothing Then SetColumnValue("CreatedBy", userName)
        End If
        If schema.GetColumn("ModifiedOn") IsNot Nothing Then SetColumnValue("ModifiedOn", DateTime.Now)
        If schema.GetColumn("ModifiedBy") IsNot Nothing Then SetColumnValue("ModifiedBy", userName)

        Dim key As TableSchema.TableColumn = schema.PrimaryKey
        Dim cmd As New QueryCommand("", schema.Provider.Name)
        Dim names As New List(Of String)
        Dim params As New List(Of String)
        For Each col As TableSchema.TableColumn In schema.Columns
            If col.AutoIncrement OrElse Not _values.ContainsKey(col.ColumnName) Then Continue For
            If Not _isNew AndAlso col Is key Then Continue For
            names.Add("[" & col.ColumnName & "]")
            params.Add(cmd.AddParameter(_values(col.ColumnName)))
        Next
        If _isNew Then
            If names.Count = 0 Then
                cmd.CommandSql = "INSERT INTO " & schema.QuotedName & " DEFAULT VALUES"
            Else
                cmd.CommandSql = "INSERT INTO " & schema.QuotedName & " (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", params) & ")"
            End If
            Dim id As Object = DataService.Execute(cmd, True)
            If key IsNot Nothing AndAlso key.AutoIncrement Then SetColumnValue(key.ColumnName, ChangeType(id, ClrType(key.DataType)))
            _isNew = False
        ElseIf names.Count > 0 Then
            Dim sets As New List(Of String)
            For i As Integer = 0 To names.Count - 1
                sets.Add(names(i) & " = " & params(i))
            Next
            cmd.CommandSql = "UPDATE " & schema.QuotedName & " SET " & String.Join(", ", sets) & " WHERE [" & key.ColumnName & "] = " & cmd.AddParameter(_values(key.ColumnName))
            DataService.Execute(cmd, False)
        End If
    End Sub

    Public Shared Function Delete(keyID As Object) As Integer
        Return Delete(GetSchema().PrimaryKey.ColumnName, keyID)
    End Function

    ''' <summary>
    ''' This stub always runs a physical DELETE. SubSonic 2's Delete only marks the row as deleted
    ''' when the table has a Deleted or IsDeleted column, and leaves permanent removal to Destroy.
    ''' </summary>
    Public Shared Function Delete(columnName As String, oValue As Object) As Integer
        Dim schema As TableSchema.Table = GetSchema()
        Dim cmd As New QueryCommand("", schema.Provider.Name)
        cmd.CommandSql = "DELETE FROM " & schema.QuotedName & " WHERE [" & columnName & "] = " & cmd.AddParameter(oValue)
        Return CInt(DataService.Execute(cmd, False))
    End Function
End Class
