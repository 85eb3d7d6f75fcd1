' Part of the SQL Server stand-in: runs the T-SQL forms that the program sends, and SELECT to read a
' table back, on SQLite. A batch is split into its statements, each is put in SQLite's words and run;
' the first that fails ends the batch with an error, the ones before it staying done.
Module TSql
    ' Kind: W word or number, I [identifier], S 'string', P punctuation.
    Structure Token
        Dim Kind As Char
        Dim Text As String
    End Structure

    Private ReadOnly StatementWords As String() = {"CREATE", "DROP", "INSERT", "UPDATE", "DELETE", "ALTER", "SELECT", "SP_RENAME"}

    Sub RunBatch(Db As SqliteConnection, Sql As String, Reply As TdsWriter)
        Dim Statements As List(Of List(Of Token)) = SplitStatements(Tokenize(Sql))
        If Statements.Count = 0 Then Reply.Done(0, 0)
        Execute(Db, "BEGIN")
        Try
            For n As Integer = 0 To Statements.Count - 1
                Dim More As Integer = If(n < Statements.Count - 1, 1, 0)
                Try
                    RunStatement(Db, Statements(n), Reply, More)
                Catch ex As Exception
                    Reply.Error(ex.Message)
                    Reply.Done(2, 0)
                    Exit For
                End Try
            Next
        Finally
            Execute(Db, "COMMIT")
        End Try
    End Sub

    Private Sub RunStatement(Db As SqliteConnection, T As List(Of Token), Reply As TdsWriter, More As Integer)
        Select Case T(0).Text.ToUpperInvariant()
            Case "SELECT"
                SelectRows(Db, T, Reply, More)
                Return
            Case "INSERT"
                ' With no column list an IDENTITY column numbers itself, as on SQL Server.
                Dim i As Integer = If(Word(T, 1) = "INTO", 2, 1)
                Dim Table As String = ObjectName(T, i)
                If Word(T, i) = "VALUES" Then
                    T.InsertRange(i, Tokenize("([" & String.Join("],[", TableColumns(Db, Table, " WHERE pk = 0").Select(Function(Name) Name.Replace("]", "]]"))) & "])"))
                End If
                Reply.Done(&H10 Or More, Execute(Db, Translate(T)))
                Return
            Case "UPDATE", "DELETE"
                Reply.Done(&H10 Or More, Execute(Db, Translate(T)))
                Return
            Case "CREATE"
                Execute(Db, If(Word(T, 1) = "TABLE", CreateTable(T), Translate(T)))
            Case "ALTER"
                AlterTable(Db, T)
            Case "SP_RENAME"
                ' sp_RENAME 'table.column', 'newname', 'COLUMN'
                Dim Parts As List(Of Token) = Tokenize(T(1).Text).FindAll(Function(x) x.Kind <> "P"c)
                ' The third argument is never read, so this always renames a column, whereas SQL
                ' Server's sp_rename given no 'COLUMN' renames the object itself, such as a table.
                Execute(Db, "ALTER TABLE " & Quote(Parts(Parts.Count - 2).Text) & " RENAME COLUMN " & Quote(Parts(Parts.Count - 1).Text) & " TO " & Quote(T(3).Text))
            Case "DROP"
                Execute(Db, Translate(T))
            Case Else
                ' Any other first word, such as IF, DECLARE, EXEC or USE, fails here with this
                ' syntax error, although SQL Server runs such statements.
                Throw New Exception("Incorrect syntax near '" & T(0).Text & "'.")
        End Select
        Reply.Done(More, 0)
    End Sub

    Function Tokenize(Sql As String) As List(Of Token)
        Dim Tokens As New List(Of Token)
        Dim i As Integer = 0
        Do While i < Sql.Length
            Dim c As Char = Sql(i)
            Dim Start As Integer = i
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso Peek(Sql, i + 1) = "-"c Then
                i = Sql.IndexOf(vbLf, i)
                If i < 0 Then i = Sql.Length
            ElseIf c = "["c Then
                Tokens.Add(New Token With {.Kind = "I"c, .Text = Quoted(Sql, i, "]"c)})
            ElseIf c = "'"c OrElse (Char.ToUpperInvariant(c) = "N"c AndAlso Peek(Sql, i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Tokens.Add(New Token With {.Kind = "S"c, .Text = Quoted(Sql, i, "'"c)})
            ElseIf Char.IsDigit(c) Then
                Do While i < Sql.Length AndAlso (Char.IsDigit(Sql(i)) OrElse Sql(i) = "."c)
                    i += 1
                Loop
                Tokens.Add(New Token With {.Kind = "W"c, .Text = Sql.Substring(Start, i - Start)})
            ElseIf Char.IsLetter(c) OrElse "_@#".Contains(c) Then
                Do While i < Sql.Length AndAlso (Char.IsLetterOrDigit(Sql(i)) OrElse "_@#$".Contains(Sql(i)))
                    i += 1
                Loop
                Tokens.Add(New Token With {.Kind = "W"c, .Text = Sql.Substring(Start, i - Start)})
            Else
                i += If("<>=!".Contains(c) AndAlso "<>=".Contains(Peek(Sql, i + 1)), 2, 1)
                Tokens.Add(New Token With {.Kind = "P"c, .Text = Sql.Substring(Start, i - Start)})
            End If
        Loop
        Return Tokens
    End Function

    ' Reads [name] or 'text' from i, where a doubled closing character stands for itself.
    Private Function Quoted(Sql As String, ByRef i As Integer, Closing As Char) As String
        Dim Text As New StringBuilder()
        i += 1
        Do While i < Sql.Length AndAlso Not (Sql(i) = Closing AndAlso Peek(Sql, i + 1) <> Closing)
            Text.Append(Sql(i))
            i += If(Sql(i) = Closing, 2, 1)
        Loop
        i += 1
        Return Text.ToString()
    End Function

    Private Function Peek(Sql As String, i As Integer) As Char
        Return If(i < Sql.Length, Sql(i), ChrW(0))
    End Function

    Private Function Word(T As List(Of Token), i As Integer) As String
        Return If(i < T.Count AndAlso T(i).Kind = "W"c, T(i).Text.ToUpperInvariant(), "")
    End Function

    Private Function IsPunctuation(T As List(Of Token), i As Integer, Text As String) As Boolean
        Return i < T.Count AndAlso T(i).Kind = "P"c AndAlso T(i).Text = Text
    End Function

    ' Statements follow each other with no semicolons: one starts at each statement word outside
    ' parentheses, but for the ALTER of ALTER COLUMN.
    Private Function SplitStatements(Tokens As List(Of Token)) As List(Of List(Of Token))
        Dim Statements As New List(Of List(Of Token))
        ' Below zero: the next token starts a statement, as after a semicolon.
        Dim Depth As Integer = -1
        For i As Integer = 0 To Tokens.Count - 1
            If IsPunctuation(Tokens, i, ";") Then
                Depth = -1
                Continue For
            End If
            If Depth < 0 OrElse (Depth = 0 AndAlso StatementWords.Contains(Word(Tokens, i)) AndAlso Word(Tokens, i + 1) <> "COLUMN") Then
                Statements.Add(New List(Of Token))
                Depth = 0
            End If
            Statements(Statements.Count - 1).Add(Tokens(i))
            If IsPunctuation(Tokens, i, "(") Then Depth += 1
            If IsPunctuation(Tokens, i, ")") Then Depth -= 1
        Next
        Return Statements
    End Function

    ' The comma-separated items from Start up to the parenthesis that closes the list, if any.
    Private Function Items(T As List(Of Token), Start As Integer) As List(Of List(Of Token))
        Dim Result As New List(Of List(Of Token)) From {New List(Of Token)}
        Dim Depth As Integer = 0
        For i As Integer = Start To T.Count - 1
            If IsPunctuation(T, i, "(") Then Depth += 1
            If IsPunctuation(T, i, ")") Then Depth -= 1
            If Depth < 0 Then Exit For
            If Depth = 0 AndAlso IsPunctuation(T, i, ",") Then
                Result.Add(New List(Of Token))
            Else
                Result(Result.Count - 1).Add(T(i))
            End If
        Next
        Return Result.FindAll(Function(Item) Item.Count > 0)
    End Function

    ' Reads [dbo].[name] or name from i and leaves i after it.
    Private Function ObjectName(T As List(Of Token), ByRef i As Integer) As String
        Do While IsPunctuation(T, i + 1, ".")
            i += 2
        Loop
        i += 1
        Return T(i - 1).Text
    End Function

    Private Function Quote(Name As String) As String
        Return """" & Name.Replace("""", """""") & """"
    End Function

    ' Brackets become SQLite's quotes, N'…' plain strings, the dbo. prefix goes and INSERT gets its INTO.
    Private Function Translate(T As List(Of Token)) As String
        Dim Sql As New StringBuilder()
        Dim i As Integer = 0
        Do While i < T.Count
            If T(i).Kind <> "S"c AndAlso T(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso IsPunctuation(T, i + 1, ".") Then
                i += 2
                Continue Do
            End If
            Select Case T(i).Kind
                Case "I"c : Sql.Append(Quote(T(i).Text))
                Case "S"c : Sql.Append("'" & T(i).Text.Replace("'", "''") & "'")
                Case Else : Sql.Append(T(i).Text)
            End Select
            Sql.Append(" ")
            If i = 0 AndAlso Word(T, 0) = "INSERT" AndAlso Word(T, 1) <> "INTO" Then Sql.Append("INTO ")
            i += 1
        Loop
        Return Sql.ToString()
    End Function

    ' CREATE TABLE name (columns, CONSTRAINT …) ON [PRIMARY]: the columns alone.
    Private Function CreateTable(T As List(Of Token)) As String
        Dim i As Integer = 2
        Dim Name As String = ObjectName(T, i)
        Dim Columns As New List(Of String)
        For Each Item As List(Of Token) In Items(T, i + 1)
            ' Constraint items are dropped, so a PRIMARY KEY or UNIQUE given this way is not kept,
            ' and duplicates that SQL Server would refuse are accepted.
            If Not {"CONSTRAINT", "PRIMARY", "UNIQUE"}.Contains(Word(Item, 0)) Then Columns.Add(ColumnDefinition(Item))
        Next
        Return "CREATE TABLE " & Quote(Name) & " (" & String.Join(", ", Columns) & ")"
    End Function

    ' [name] [type](n) IDENTITY(1,1) NOT NULL COLLATE …: an IDENTITY numbers its rows from 1, a
    ' case-insensitive collation compares ignoring case, and (max) is SQLite's default.
    Private Function ColumnDefinition(Item As List(Of Token)) As String
        Dim Type As String = Item(1).Text
        Dim i As Integer = 2
        If IsPunctuation(Item, i, "(") Then
            Dim Closing As Integer = Item.FindIndex(i, Function(x) x.Kind = "P"c AndAlso x.Text = ")")
            Dim Size As String = String.Concat(Item.GetRange(i + 1, Closing - i - 1).Select(Function(x) x.Text))
            If Not Size.Equals("max", StringComparison.OrdinalIgnoreCase) Then Type &= "(" & Size & ")"
            i = Closing + 1
        End If
        Dim Rest As String = String.Join(" ", Item.Skip(i).Select(Function(x) x.Text)).ToUpperInvariant()
        ' The seed and increment inside IDENTITY(…) are ignored, so numbering always starts at 1
        ' and goes up by 1, whereas SQL Server uses the values given; the declared type is lost
        ' too.
        If Rest.Contains("IDENTITY") Then Return Quote(Item(0).Text) & " INTEGER PRIMARY KEY AUTOINCREMENT"
        Return Quote(Item(0).Text) & " " & Type & If(Rest.Contains("NOT NULL"), " NOT NULL", "") & If(Rest.Contains("_CI_"), " COLLATE NOCASE", "")
    End Function

    ' ALTER TABLE t ADD c1 type NULL, c2 type NULL adds all or none; ALTER TABLE t ALTER COLUMN c
    ' type NULL only needs the column, since SQLite's column types don't bound what they hold.
    Private Sub AlterTable(Db As SqliteConnection, T As List(Of Token))
        Dim i As Integer = 2
        Dim Table As String = ObjectName(T, i)
        Dim Existing As New HashSet(Of String)(TableColumns(Db, Table, ""), StringComparer.OrdinalIgnoreCase)
        If Existing.Count = 0 Then Throw New Exception("Cannot find the object """ & Table & """ because it does not exist or you do not have permissions.")
        If Word(T, i) = "ALTER" Then
            ' Only the column's presence is checked; its new type and nullability are never
            ' applied, while SQL Server changes the column and fails when existing values don't
            ' fit.
            If Not Existing.Contains(T(i + 2).Text) Then Throw New Exception("Invalid column name '" & T(i + 2).Text & "'.")
            Return
        End If
        Dim Added As List(Of List(Of Token)) = Items(T, i + 1)
        For Each Item As List(Of Token) In Added
            If Not Existing.Add(Item(0).Text) Then Throw New Exception("Column names in each table must be unique. Column name '" & Item(0).Text & "' in table '" & Table & "' is specified more than once.")
        Next
        For Each Item As List(Of Token) In Added
            Execute(Db, "ALTER TABLE " & Quote(Table) & " ADD COLUMN " & ColumnDefinition(Item))
        Next
    End Sub

    Private Function TableColumns(Db As SqliteConnection, Table As String, Condition As String) As List(Of String)
        Dim Names As New List(Of String)
        Using Command As SqliteCommand = Db.CreateCommand()
            Command.CommandText = "SELECT name FROM pragma_table_info($table)" & Condition
            Command.Parameters.AddWithValue("$table", Table)
            Using Reader As SqliteDataReader = Command.ExecuteReader()
                Do While Reader.Read()
                    Names.Add(Reader.GetString(0))
                Loop
            End Using
        End Using
        Return Names
    End Function

    ' Rows go as text (nvarchar), whole numbers (int for an int column, else bigint) or other
    ' numbers (float), each column by what it holds.
    Private Sub SelectRows(Db As SqliteConnection, T As List(Of Token), Reply As TdsWriter, More As Integer)
        Using Command As SqliteCommand = Db.CreateCommand()
            Command.CommandText = Translate(T)
            Using Reader As SqliteDataReader = Command.ExecuteReader()
                Dim Rows As New List(Of Object())
                Do While Reader.Read()
                    Dim Values(Reader.FieldCount - 1) As Object
                    Reader.GetValues(Values)
                    Rows.Add(Values)
                Loop
                Dim Names(Reader.FieldCount - 1) As String
                Dim Kinds(Reader.FieldCount - 1) As Char
                For c As Integer = 0 To Names.Length - 1
                    Names(c) = Reader.GetName(c)
                    Kinds(c) = KindOf(Reader.GetDataTypeName(c), Rows, c)
                Next
                Reply.Columns(Names, Kinds)
                For Each Row As Object() In Rows
                    Reply.Row(Row, Kinds)
                Next
                Reply.Done(&H10 Or More, Rows.Count)
            End Using
        End Using
    End Sub

    Private Function KindOf(Declared As String, Rows As List(Of Object()), Column As Integer) As Char
        ' Column types follow the values found rather than the declared type, so a bit column
        ' comes back as bigint and a datetime column as nvarchar, where SQL Server returns the
        ' declared types.
        Dim Values As List(Of Object) = Rows.Select(Function(Row) Row(Column)).Where(Function(v) v IsNot DBNull.Value).ToList()
        Dim IsInt As Boolean = Declared.Equals("int", StringComparison.OrdinalIgnoreCase)
        If Values.Count = 0 Then Return If(IsInt, "I"c, "N"c)
        If Values.All(Function(v) TypeOf v Is Long) Then
            Return If(IsInt AndAlso Values.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "I"c, "B"c)
        End If
        Return If(Values.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double), "F"c, "N"c)
    End Function

    Private Function Execute(Db As SqliteConnection, Sql As String) As Integer
        Using Command As SqliteCommand = Db.CreateCommand()
            Command.CommandText = Sql
            Return Command.ExecuteNonQuery()
        End Using
    End Function
End Module
