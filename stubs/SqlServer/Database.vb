' Stands in for Microsoft SQL Server: the database engine. A database is an SQLite file
' (Microsoft.Data.Sqlite); the T-SQL that Inventory Manager sends is translated as far as the
' program needs: N'...', dbo., SCOPE_IDENTITY(), TOP n, CREATE TABLE with IDENTITY,
' ALTER TABLE ADD / ALTER COLUMN / DROP COLUMN and EXEC sp_rename '...', '...', 'COLUMN'.
' Text columns compare without case (COLLATE NOCASE) and date columns as dates (TSQLDATE), as
' SQL Server's default collation and datetime types do.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>A column of a result set, with the SQL Server type it is sent as.</summary>
Public Class ResultColumn
    Public Name As String
    ''' <summary>int, bigint, bit, decimal, float, varchar, nvarchar, datetime or smalldatetime.</summary>
    Public TypeName As String
    ''' <summary>Characters, for varchar and nvarchar.</summary>
    Public Size As Integer
    Public Precision As Integer
    Public Scale As Integer
End Class

''' <summary>What one statement gave: rows (Columns set) or a row count.</summary>
Public Class StatementResult
    Public Columns As List(Of ResultColumn)
    Public Rows As New List(Of Object())
    Public RowCount As Integer
    ''' <summary>TDS CurCmd of the DONE token: &amp;HC1 SELECT, &amp;HC3 INSERT, &amp;HC4 DELETE, &amp;HC5 UPDATE, 0 other.</summary>
    Public CurCmd As Integer
End Class

''' <summary>An error with SQL Server's number and message text.</summary>
Public Class SqlServerException
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Public Class Database
    Implements IDisposable

    ''' <summary>A table column as T-SQL declares it. Source is the column it is copied from when the table is rebuilt.</summary>
    Private Class ColumnDef
        Public Name As String
        Public Type As String
        Public NotNull As Boolean
        Public Identity As Boolean
        ''' <summary>The DEFAULT literal, or Nothing.</summary>
        Public [Default] As String
        Public Source As String
    End Class

    Private ReadOnly Conn As SqliteConnection

    Public Sub New(file As String, create As Boolean)
        Dim builder As New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False,
            .Mode = If(create, SqliteOpenMode.ReadWriteCreate, SqliteOpenMode.ReadWrite)}
        Conn = New SqliteConnection(builder.ToString())
        Conn.Open()
        Conn.CreateCollation("TSQLDATE", AddressOf CompareDates)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Conn.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the statements of a batch in order. Each result is added to results; the first error
    ''' stops the batch and is thrown as a SqlServerException.
    ''' </summary>
    Public Sub Execute(batch As String, params As Dictionary(Of String, Object), results As List(Of StatementResult))
        For Each statement In SplitTopLevel(StripComments(batch), ";"c)
            If statement <> "" Then results.Add(Run(Translate(statement), params))
        Next
    End Sub

    Private Function Run(sql As String, params As Dictionary(Of String, Object)) As StatementResult
        Dim m = Regex.Match(sql, "^CREATE\s+TABLE\s+(\S+?)\s*\((.*)\)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then
            Exec("CREATE TABLE [" & Unbracket(m.Groups(1).Value) & "] (" & String.Join(", ", SplitTopLevel(m.Groups(2).Value, ","c).Select(Function(c) Ddl(ParseColumn(c)))) & ")")
            Return New StatementResult
        End If
        m = Regex.Match(sql, "^ALTER\s+TABLE\s+(\S+)\s+(ADD|ALTER\s+COLUMN|DROP\s+COLUMN)\s+(.+)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then
            AlterTable(Unbracket(m.Groups(1).Value), Regex.Replace(m.Groups(2).Value.ToUpperInvariant(), "\s+", " "), m.Groups(3).Value)
            Return New StatementResult
        End If
        m = Regex.Match(sql, "^EXEC(?:UTE)?\s+sp_rename\s+'([^']*)'\s*,\s*'([^']*)'\s*,\s*'COLUMN'$", RegexOptions.IgnoreCase)
        If m.Success Then
            Dim parts = m.Groups(1).Value.Split("."c)
            Dim columns = ReadColumns(Unbracket(parts(0)))
            Dim column = columns.FirstOrDefault(Function(c) c.Name.Equals(Unbracket(parts(parts.Length - 1)), StringComparison.OrdinalIgnoreCase))
            If parts.Length <> 2 OrElse column Is Nothing Then Throw New SqlServerException(15248, "Either the parameter @objname is ambiguous or the claimed @objtype (COLUMN) is wrong.")
            column.Name = m.Groups(2).Value
            Rebuild(Unbracket(parts(0)), columns)
            Return New StatementResult
        End If
        Return Query(sql, params)
    End Function

    ''' <summary>ALTER TABLE t ADD c type [NULL|NOT NULL [DEFAULT x]], ALTER COLUMN c type [NULL|NOT NULL] or DROP COLUMN c, done by rebuilding the table.</summary>
    Private Sub AlterTable(table As String, action As String, definition As String)
        Dim columns = ReadColumns(table)
        If columns.Count = 0 Then Throw New SqlServerException(4902, $"Cannot find the object ""{table}"" because it does not exist or you do not have permissions.")
        Dim column = If(action = "DROP COLUMN", New ColumnDef With {.Name = Unbracket(definition.Trim())}, ParseColumn(definition))
        Dim index = columns.FindIndex(Function(c) c.Name.Equals(column.Name, StringComparison.OrdinalIgnoreCase))
        If action = "ADD" Then
            If index >= 0 Then Throw New SqlServerException(2705, $"Column names in each table must be unique. Column name '{column.Name}' in table '{table}' is specified more than once.")
            If column.NotNull AndAlso column.Default Is Nothing AndAlso CLng(Scalar($"SELECT COUNT(*) FROM [{table}]")) > 0 Then
                Throw New SqlServerException(4901, $"ALTER TABLE only allows columns to be added that can contain nulls, or have a DEFAULT definition specified, or the column being added is an identity or timestamp column, or alternatively if none of the previous conditions are satisfied the table must be empty to allow addition of this column. Column '{column.Name}' cannot be added to non-empty table '{table}' because it does not satisfy these conditions.")
            End If
            columns.Add(column)
        ElseIf index < 0 Then
            Throw New SqlServerException(4924, $"ALTER TABLE {action} failed because column '{column.Name}' does not exist in table '{table}'.")
        ElseIf action = "DROP COLUMN" Then
            columns.RemoveAt(index)
        Else
            column.Source = columns(index).Source
            columns(index) = column
        End If
        Rebuild(table, columns)
    End Sub

    ''' <summary>Creates the table anew with the given columns and copies the rows (and the identity's next value) over.</summary>
    Private Sub Rebuild(table As String, columns As List(Of ColumnDef))
        Dim copied = columns.Where(Function(c) c.Source IsNot Nothing).ToList()
        Dim seq = If(columns.Any(Function(c) c.Identity), Scalar("SELECT seq FROM sqlite_sequence WHERE name = @table", table), Nothing)
        Exec("BEGIN")
        Try
            Exec($"CREATE TABLE [{table}__new] ({String.Join(", ", columns.Select(AddressOf Ddl))})")
            Exec($"INSERT INTO [{table}__new] ({String.Join(", ", copied.Select(Function(c) "[" & c.Name & "]"))}) SELECT {String.Join(", ", copied.Select(Function(c) "[" & c.Source & "]"))} FROM [{table}]")
            Exec($"DROP TABLE [{table}]")
            Exec($"ALTER TABLE [{table}__new] RENAME TO [{table}]")
            If seq IsNot Nothing Then Exec("DELETE FROM sqlite_sequence WHERE name = @table; INSERT INTO sqlite_sequence (name, seq) VALUES (@table, @seq)", table, seq)
            Exec("COMMIT")
        Catch
            Exec("ROLLBACK")
            Throw
        End Try
    End Sub

    Private Function ReadColumns(table As String) As List(Of ColumnDef)
        Dim columns As New List(Of ColumnDef)
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = "SELECT name, type, ""notnull"", pk, dflt_value FROM pragma_table_info(@table)"
            cmd.Parameters.AddWithValue("@table", table)
            Using reader = cmd.ExecuteReader()
                While reader.Read()
                    columns.Add(New ColumnDef With {.Name = reader.GetString(0), .Type = reader.GetString(1), .NotNull = reader.GetBoolean(2),
                        .Identity = reader.GetInt32(3) > 0 AndAlso reader.GetString(1) = "INTEGER", .Source = reader.GetString(0),
                        .Default = If(reader.IsDBNull(4), Nothing, reader.GetString(4))})
                End While
            End Using
        End Using
        Return columns
    End Function

    ''' <summary>Parses "Name type [IDENTITY(1,1)] [NULL|NOT NULL] [DEFAULT x] [CONSTRAINT x] [PRIMARY KEY]"; x of DEFAULT is a number or a '...' string.</summary>
    Private Shared Function ParseColumn(definition As String) As ColumnDef
        Dim m = Regex.Match(definition.Trim(), "^(\[[^\]]+\]|\w+)\s+(\w+(?:\s*\([^)]*\))?)(.*)$", RegexOptions.Singleline)
        Dim d = Regex.Match(m.Groups(3).Value, "\bDEFAULT\s+('(?:[^']|'')*'|[-+]?[\d.]+)", RegexOptions.IgnoreCase)
        Return New ColumnDef With {.Name = Unbracket(m.Groups(1).Value), .Type = Regex.Replace(m.Groups(2).Value, "\s", ""),
            .NotNull = Regex.IsMatch(m.Groups(3).Value, "\bNOT\s+NULL\b|\bPRIMARY\s+KEY\b", RegexOptions.IgnoreCase),
            .Identity = Regex.IsMatch(m.Groups(3).Value, "\bIDENTITY\b", RegexOptions.IgnoreCase),
            .Default = If(d.Success, d.Groups(1).Value, Nothing)}
    End Function

    ''' <summary>The SQLite column definition. An identity is SQLite's AUTOINCREMENT key, so numbers are not reused.</summary>
    Private Shared Function Ddl(column As ColumnDef) As String
        If column.Identity Then Return $"[{column.Name}] INTEGER PRIMARY KEY AUTOINCREMENT"
        Dim text = $"[{column.Name}] {column.Type}" & If(column.NotNull, " NOT NULL", "") & If(column.Default IsNot Nothing, " DEFAULT " & column.Default, "")
        Select Case BaseType(column.Type)
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext" : text &= " COLLATE NOCASE"
            Case "datetime", "smalldatetime", "date", "datetime2" : text &= " COLLATE TSQLDATE"
        End Select
        Return text
    End Function

    Private Shared Function BaseType(type As String) As String
        Return Regex.Match(type, "^\w+").Value.ToLowerInvariant()
    End Function

    ''' <summary>Runs a statement on SQLite and reads its rows or its row count.</summary>
    Private Function Query(sql As String, params As Dictionary(Of String, Object)) As StatementResult
        Dim result As New StatementResult
        Select Case Regex.Match(sql, "^\w+").Value.ToUpperInvariant()
            Case "SELECT" : result.CurCmd = &HC1
            Case "INSERT" : result.CurCmd = &HC3
            Case "DELETE" : result.CurCmd = &HC4
            Case "UPDATE" : result.CurCmd = &HC5
        End Select
        Try
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = sql
                For Each p In params
                    Dim value = p.Value
                    If TypeOf value Is Date Then value = CDate(value).ToString(If(CDate(value).Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), CultureInfo.InvariantCulture)
                    If TypeOf value Is Decimal Then value = CDbl(value)
                    cmd.Parameters.AddWithValue(p.Key, value)
                Next
                Using reader = cmd.ExecuteReader()
                    If reader.FieldCount = 0 Then
                        result.RowCount = reader.RecordsAffected
                        Return result
                    End If
                    result.Columns = Describe(reader)
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As Object
                        reader.GetValues(row)
                        result.Rows.Add(row)
                    End While
                End Using
            End Using
        Catch ex As SqliteException
            Throw ServerError(ex, result.CurCmd)
        End Try
        For i = 0 To result.Columns.Count - 1
            Dim column = result.Columns(i)
            Dim index = i
            If column.TypeName Is Nothing Then TypeFromValues(column, result.Rows.Select(Function(r) r(index)).Where(Function(v) Not IsDBNull(v)).ToList())
            For Each row In result.Rows
                If Not IsDBNull(row(i)) Then row(i) = ConvertValue(row(i), column)
            Next
        Next
        result.RowCount = result.Rows.Count
        Return result
    End Function

    ''' <summary>Result columns typed from the declared type of the table column they come from; expressions get their type later from their values.</summary>
    Private Function Describe(reader As SqliteDataReader) As List(Of ResultColumn)
        Dim columns As New List(Of ResultColumn)
        For Each info As DataRow In reader.GetSchemaTable().Rows
            Dim column As New ResultColumn With {.Name = info("ColumnName")}
            If Equals(info("IsExpression"), True) AndAlso Not Equals(info("IsAliased"), True) Then column.Name = ""
            If Not IsDBNull(info("BaseTableName")) Then
                Dim declared = Scalar("SELECT type FROM pragma_table_info(@table) WHERE name = @column", info("BaseTableName"), info("BaseColumnName"))
                If declared IsNot Nothing Then TypeFromDeclaration(column, declared)
            End If
            columns.Add(column)
        Next
        Return columns
    End Function

    Private Shared Sub TypeFromDeclaration(column As ResultColumn, declared As String)
        Dim m = Regex.Match(declared, "^(\w+)(?:\((\w+)(?:,(\d+))?\))?")
        Dim size = If(m.Groups(2).Success AndAlso IsNumeric(m.Groups(2).Value), CInt(m.Groups(2).Value), 0)
        Select Case m.Groups(1).Value.ToLowerInvariant()
            Case "int", "integer", "smallint", "tinyint" : column.TypeName = "int"
            Case "bigint" : column.TypeName = "bigint"
            Case "bit" : column.TypeName = "bit"
            Case "decimal", "numeric"
                column.TypeName = "decimal"
                column.Precision = If(size > 0, size, 18)
                column.Scale = If(m.Groups(3).Success, CInt(m.Groups(3).Value), 0)
            Case "float", "real" : column.TypeName = "float"
            Case "varchar", "char", "text"
                column.TypeName = "varchar"
                column.Size = If(size > 0, size, 8000)
            Case "nvarchar", "nchar", "ntext"
                column.TypeName = "nvarchar"
                column.Size = If(size > 0, size, 4000)
            Case "datetime", "datetime2", "date" : column.TypeName = "datetime"
            Case "smalldatetime" : column.TypeName = "smalldatetime"
        End Select
    End Sub

    ''' <summary>Type of a computed column (COUNT, SUM, CAST, ...) from the values SQLite gave.</summary>
    Private Shared Sub TypeFromValues(column As ResultColumn, values As List(Of Object))
        If values.Any(Function(v) TypeOf v Is String) Then
            column.TypeName = "nvarchar"
            column.Size = 4000
        ElseIf values.Any(Function(v) TypeOf v Is Double) Then
            column.TypeName = "float"
        ElseIf values.Any(Function(v) CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue) Then
            column.TypeName = "bigint"
        Else
            column.TypeName = "int"
        End If
    End Sub

    Private Shared Function ConvertValue(value As Object, column As ResultColumn) As Object
        Select Case column.TypeName
            Case "int" : Return Convert.ToInt32(value, CultureInfo.InvariantCulture)
            Case "bigint" : Return Convert.ToInt64(value, CultureInfo.InvariantCulture)
            Case "bit" : Return Convert.ToBoolean(value, CultureInfo.InvariantCulture)
            Case "decimal" : Return Math.Round(Convert.ToDecimal(value, CultureInfo.InvariantCulture), column.Scale)
            Case "float" : Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            Case "datetime", "smalldatetime" : Return Date.Parse(Convert.ToString(value, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
            Case Else : Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Select
    End Function

    ''' <summary>SQL Server's numbers and texts for the SQLite errors the program reads.</summary>
    Private Shared Function ServerError(ex As SqliteException, curCmd As Integer) As SqlServerException
        Dim m = Regex.Match(ex.Message, "no such column: (?:\S+\.)?([^\s'.]+)")
        If m.Success Then Return New SqlServerException(207, $"Invalid column name '{m.Groups(1).Value}'.")
        m = Regex.Match(ex.Message, "no such table: (?:main\.)?([^\s']+)")
        If m.Success Then Return New SqlServerException(208, $"Invalid object name '{m.Groups(1).Value}'.")
        m = Regex.Match(ex.Message, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then Return New SqlServerException(515, $"Cannot insert the value NULL into column '{m.Groups(2).Value}', table '{m.Groups(1).Value}'; column does not allow nulls. {If(curCmd = &HC5, "UPDATE", "INSERT")} fails.")
        Return New SqlServerException(50000, ex.Message)
    End Function

    ''' <summary>Runs statements whose parameters are @table and @seq, where they are given.</summary>
    Private Sub Exec(sql As String, Optional table As String = Nothing, Optional seq As Object = Nothing)
        Try
            Using cmd = Conn.CreateCommand()
                cmd.CommandText = sql
                If table IsNot Nothing Then cmd.Parameters.AddWithValue("@table", table)
                If seq IsNot Nothing Then cmd.Parameters.AddWithValue("@seq", seq)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As SqliteException
            Throw ServerError(ex, &HC3)
        End Try
    End Sub

    ''' <summary>First value of a query whose parameters are @table and @column, or Nothing.</summary>
    Private Function Scalar(sql As String, Optional table As String = Nothing, Optional column As String = Nothing) As Object
        Using cmd = Conn.CreateCommand()
            cmd.CommandText = sql
            If table IsNot Nothing Then cmd.Parameters.AddWithValue("@table", table)
            If column IsNot Nothing Then cmd.Parameters.AddWithValue("@column", column)
            Dim value = cmd.ExecuteScalar()
            Return If(IsDBNull(value), Nothing, value)
        End Using
    End Function

    ''' <summary>Collation of date columns: values that read as dates compare as dates, so '1949-12-31' equals '1949-12-31 00:00:00'.</summary>
    Private Shared Function CompareDates(x As String, y As String) As Integer
        Dim a, b As Date
        If Date.TryParse(x, CultureInfo.InvariantCulture, DateTimeStyles.None, a) AndAlso Date.TryParse(y, CultureInfo.InvariantCulture, DateTimeStyles.None, b) Then Return a.CompareTo(b)
        Return String.CompareOrdinal(x, y)
    End Function

    ''' <summary>T-SQL to SQLite for one statement.</summary>
    Private Shared Function Translate(sql As String) As String
        sql = ReplaceInCode(sql, "(?<![\w@])N(?=')", "")
        sql = ReplaceInCode(sql, "(?:\[dbo\]|\bdbo)\.", "")
        sql = ReplaceInCode(sql, "\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY", "last_insert_rowid()")
        Do
            ' SELECT TOP n ... becomes SELECT ... LIMIT n, at the end of that SELECT (a closing parenthesis or the end).
            Dim masked = Mask(sql)
            Dim m = Regex.Match(masked, "\bSELECT\s+(?:DISTINCT\s+)?(TOP\s*\(?\s*(\d+)\s*\)?)", RegexOptions.IgnoreCase)
            If Not m.Success Then Return sql
            Dim depth = 0
            Dim i = m.Index + m.Length
            While i < masked.Length AndAlso Not (masked(i) = ")"c AndAlso depth = 0)
                If masked(i) = "("c Then depth += 1
                If masked(i) = ")"c Then depth -= 1
                i += 1
            End While
            sql = (sql.Substring(0, i) & " LIMIT " & m.Groups(2).Value & sql.Substring(i)).Remove(m.Groups(1).Index, m.Groups(1).Length)
        Loop
    End Function

    ''' <summary>Regex.Replace on code only: matches inside string literals are left alone.</summary>
    Private Shared Function ReplaceInCode(sql As String, pattern As String, replacement As String) As String
        For Each m As Match In Regex.Matches(Mask(sql), pattern, RegexOptions.IgnoreCase).Reverse()
            sql = sql.Remove(m.Index, m.Length).Insert(m.Index, replacement)
        Next
        Return sql
    End Function

    ''' <summary>
    ''' A copy of sql of the same length in which the insides of string literals are "x" and
    ''' comments are NUL, so that what is found in it lies in code.
    ''' </summary>
    Private Shared Function Mask(sql As String) As String
        Dim chars = sql.ToCharArray()
        Dim inString = False
        Dim i = 0
        While i < sql.Length
            If inString Then
                If sql(i) <> "'"c Then
                    chars(i) = "x"c
                ElseIf i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                    chars(i) = "x"c
                    chars(i + 1) = "x"c
                    i += 1
                Else
                    inString = False
                End If
            ElseIf sql(i) = "'"c Then
                inString = True
            ElseIf sql(i) = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf
                    chars(i) = ChrW(0)
                    i += 1
                End While
            End If
            i += 1
        End While
        Return New String(chars)
    End Function

    Private Shared Function StripComments(sql As String) As String
        Dim masked = Mask(sql)
        Return New String(sql.Where(Function(c, i) masked(i) <> ChrW(0)).ToArray())
    End Function

    ''' <summary>Splits at separators outside string literals and parentheses; parts are trimmed.</summary>
    Private Shared Function SplitTopLevel(text As String, separator As Char) As List(Of String)
        Dim masked = Mask(text)
        Dim parts As New List(Of String)
        Dim depth = 0
        Dim start = 0
        For i = 0 To masked.Length
            If i = masked.Length OrElse (masked(i) = separator AndAlso depth = 0) Then
                parts.Add(text.Substring(start, i - start).Trim())
                start = i + 1
            ElseIf masked(i) = "("c Then
                depth += 1
            ElseIf masked(i) = ")"c Then
                depth -= 1
            End If
        Next
        Return parts
    End Function

    Private Shared Function Unbracket(name As String) As String
        Return name.Trim("["c, "]"c)
    End Function
End Class
