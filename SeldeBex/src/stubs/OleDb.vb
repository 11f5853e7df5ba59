' Stand-in for System.Data.OleDb with the Jet 4.0 provider (Microsoft Access databases), which
' Mono does not implement. The "data source" file is an SQLite database reached through
' Mono.Data.Sqlite. The Jet SQL the program writes is translated on the way: ? parameters by
' position, [names], SELECT TOP n, #date# literals, DELETE * FROM, LIKE patterns with [lists],
' values turned into the type of the column they are compared with or stored in, and values read
' back as Jet gives them (Yes/No as Boolean, Currency as Decimal, Date as Date, Long as Integer).
' A reader holds its rows in memory, so any number of readers may stay open while others write.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only OleDbParameter keeps these values. Translate never reads them; each value is converted
    ''' for the column its ? meets, not by this type.
    ''' </summary>
    Public Enum OleDbType
        [Integer] = 3
        [Double] = 5
        Currency = 6
        [Date] = 7
        [Boolean] = 11
        VarWChar = 202
        LongVarWChar = 203
    End Enum

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType
        Public Property Value As Object
        Public Sub New()
        End Sub
        Public Sub New(name As String, value As Object)
            ParameterName = name : Me.Value = value
        End Sub
        Public Sub New(name As String, dataType As OleDbType)
            ParameterName = name : OleDbType = dataType
        End Sub
    End Class

    ''' <summary>Jet binds parameters by position; the names are kept but never used.</summary>
    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)
        ''' <summary>
        ''' Shadows List.Add so the call returns the parameter it added, letting a caller chain onto
        ''' Add(name, type) and set Value afterwards.
        ''' </summary>
        Public Shadows Function Add(p As OleDbParameter) As OleDbParameter
            MyBase.Add(p)
            Return p
        End Function
        Public Shadows Function Add(name As String, dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function
        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function
    End Class

    Public Class OleDbConnection
        Implements IDisposable
        Public Property ConnectionString As String
        ''' <summary>
        ''' Db is Nothing exactly while the connection is closed. State, Open and Prepare all test
        ''' it.
        ''' </summary>
        Friend Db As SqliteConnection
        ''' <summary>
        ''' Readers made by ExecuteReader that are not yet closed. Close marks every one of them
        ''' closed.
        ''' </summary>
        Friend Readers As New List(Of OleDbDataReader)
        ' Declared column types (PRAGMA table_info) of the tables this connection has used.
        Friend ColumnTypes As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' Runs once before the class is first used, so connections opened afterwards evaluate LIKE
        ''' through JetLike instead of SQLite's built-in like.
        ''' </summary>
        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetLike))
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>The file named by "data source=" (Windows "\" turned into "/").</summary>
        Friend Shared Function FileOf(connectionString As String) As String
            ' Appending "" turns Nothing into "" so Match never sees Nothing. The value runs up to
            ' the next ';', for example "Provider=x;Data Source=C:\db\a.mdb;" gives "C:/db/a.mdb".
            Dim m = Regex.Match(connectionString & "", "data source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Return m.Groups(1).Value.Trim().Trim(""""c).Replace("\"c, "/"c)
        End Function

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            ' Opening an open connection throws rather than silently reopening. Close must come
            ' first.
            If Db IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim f = FileOf(ConnectionString)
            ' Checked first because SQLite would otherwise create an empty file. New databases are
            ' made through Catalog.Create instead.
            If Not File.Exists(f) Then Throw New FileNotFoundException("Could not find file '" & f & "'.", f)
            Db = New SqliteConnection("Data Source=" & f)
            Db.Open()
            ' The file may have changed schema while closed, so cached column types from an
            ' earlier session are dropped.
            ColumnTypes.Clear()
            ' A command meeting a lock held by another connection waits up to 10000 ms before
            ' SQLite reports the database busy.
            Using c As New SqliteCommand("PRAGMA busy_timeout=10000", Db)
                c.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            ' Sets the flag directly instead of calling r.Close. That call would remove items from
            ' Readers during the loop and, for a CloseConnection reader, call this Close again.
            For Each r In Readers.ToArray()
                r.Closed = True
            Next
            Readers.Clear()
            ' Safe to reach twice: after the first Close, Db is Nothing and nothing is disposed
            ' again.
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Declared type of a column, "" when the table has no such column.</summary>
        Friend Function ColumnType(table As String, column As String) As String
            ' Each table's columns are read once per open connection and cached until Open or a
            ' DDL command clears ColumnTypes. An unknown table caches an empty map, so all its
            ' columns read as "".
            Dim cols As Dictionary(Of String, String) = Nothing
            If Not ColumnTypes.TryGetValue(table, cols) Then
                cols = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Using c As New SqliteCommand("PRAGMA table_info(" & JetSql.Quote(table) & ")", Db), r = c.ExecuteReader()
                    While r.Read()
                        ' table_info gives the name at index 1 and the declared type at index 2.
                        ' Upper-casing lets Kind's Contains tests match, so "Currency" becomes
                        ' "CURRENCY".
                        cols(r.GetString(1)) = r.GetString(2).ToUpperInvariant()
                    End While
                End Using
                ColumnTypes(table) = cols
            End If
            Dim t As String = Nothing
            Return If(cols.TryGetValue(column, t), t, "")
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Public Sub New()
        End Sub
        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub
        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText : Me.Connection = connection
        End Sub

        Private Function Prepare(hints As List(Of String)) As SqliteCommand
            ' The same error is raised for a missing connection and for a closed one.
            If Connection Is Nothing OrElse Connection.Db Is Nothing Then Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            Dim values As New List(Of Object)
            ' Translate fills values in the order of the ? markers. Each value is bound as @p0,
            ' @p1 and so on, matching the names Translate writes into the SQL.
            Dim c As New SqliteCommand(JetSql.Translate(CommandText, Parameters, Connection, values, hints), Connection.Db)
            For i = 0 To values.Count - 1
                c.Parameters.Add(New SqliteParameter("@p" & i, values(i)))
            Next
            Return c
        End Function

        Public Function ExecuteNonQuery() As Integer
            ' CREATE, ALTER or DROP may change the columns held in the cache, so it is emptied
            ' before the statement runs.
            If JetSql.IsDdl(CommandText) AndAlso Connection IsNot Nothing Then Connection.ColumnTypes.Clear()
            Using c = Prepare(Nothing)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        ''' <summary>
        ''' The whole result is read into memory before returning, so the SQLite reader is already
        ''' closed and other commands may write while this reader stays open.
        ''' </summary>
        Public Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim hints As New List(Of String)
            ' With CommandBehavior.CloseConnection, closing the reader also closes the connection.
            Dim res As New OleDbDataReader With {.Con = Connection, .CloseConnection = (behavior And CommandBehavior.CloseConnection) <> 0}
            Using c = Prepare(hints), r = c.ExecuteReader()
                Dim n = r.FieldCount
                ReDim res.Names(n - 1), res.Decl(n - 1)
                For i = 0 To n - 1
                    res.Names(i) = r.GetName(i)
                    ' & "" guards against Nothing. An expression column without a declared type
                    ' falls back to the select-list hint at the same position.
                    res.Decl(i) = (r.GetDataTypeName(i) & "").ToUpperInvariant()
                    ' After SELECT *, Translate leaves hints empty, so no hint is applied by
                    ' position.
                    If res.Decl(i) = "" AndAlso i < hints.Count Then res.Decl(i) = hints(i)
                Next
                While r.Read()
                    Dim row(n - 1) As Object
                    For i = 0 To n - 1
                        row(i) = JetSql.ReadValue(r, i, res.Decl(i))
                    Next
                    res.Rows.Add(row)
                End While
            End Using
            ' Registered so the connection's Close can mark this reader closed.
            Connection.Readers.Add(res)
            Return res
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Friend Names() As String, Decl() As String
        Friend Rows As New List(Of Object())
        Friend Con As OleDbConnection, CloseConnection As Boolean, Closed As Boolean
        ''' <summary>
        ''' -1 means before the first row; GetValue throws until Read has moved onto a row.
        ''' </summary>
        Private Pos As Integer = -1

        Public Function Read() As Boolean
            If Closed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            ' Pos stops at Rows.Count, so Read after the end keeps returning False. With two rows,
            ' successive calls give True, True, False, False.
            If Pos < Rows.Count Then Pos += 1
            Return Pos < Rows.Count
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Names.Length
            End Get
        End Property
        Public ReadOnly Property IsClosed As Boolean
            Get
                Return Closed
            End Get
        End Property

        Public Function GetName(i As Integer) As String
            Return Names(i)
        End Function

        Public Function GetOrdinal(name As String) As Integer
            ' An exact match wins. Otherwise the first case-insensitive match is used, and an
            ' unknown name throws IndexOutOfRangeException carrying the name.
            Dim i = Array.IndexOf(Names, name)
            If i < 0 Then i = Array.FindIndex(Names, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Function GetValue(i As Integer) As Object
            ' Reading before the first Read, after the last row, or after Close throws the same
            ' message.
            If Closed OrElse Pos < 0 OrElse Pos >= Rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return Rows(Pos)(i)
        End Function

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Return GetValue(i)
            End Get
        End Property
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Function GetString(i As Integer) As String
            ' DirectCast succeeds only for values stored as String. DBNull or a number throws
            ' InvalidCastException.
            Return DirectCast(GetValue(i), String)
        End Function

        Public Sub Close()
            ' Repeated Close calls do nothing after the first.
            If Closed Then Return
            Closed = True
            Con.Readers.Remove(Me)
            ' Con.Close also marks every other open reader of that connection closed.
            If CloseConnection Then Con.Close()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>The .NET type of a column: Jet's type for a declared column, else the first value's.</summary>
        Friend Function FieldType(i As Integer) As Type
            ' A declared type maps through TypeFor. An expression with no known type takes the
            ' type of its first non-null value, and String when every value is null or there are
            ' no rows.
            Dim t = JetSql.TypeFor(Decl(i))
            If t Is Nothing Then
                Dim v = Rows.Select(Function(r) r(i)).FirstOrDefault(Function(x) Not TypeOf x Is DBNull)
                t = If(v Is Nothing, GetType(String), v.GetType())
            End If
            Return t
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Public Property SelectCommand As OleDbCommand
        Public Sub New()
        End Sub
        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub
        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>Adds the rows to the table (columns it lacks are added); a closed connection is opened and closed again.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Dim con = SelectCommand.Connection
            ' Fill opens a closed connection itself and restores that state in Finally, even when
            ' the query throws.
            Dim wasClosed = con.State = ConnectionState.Closed
            If wasClosed Then con.Open()
            Try
                Using r = SelectCommand.ExecuteReader()
                    Dim cols(r.FieldCount - 1) As DataColumn
                    For i = 0 To r.FieldCount - 1
                        ' An existing column with the same name is reused; otherwise one is added
                        ' with FieldType's type. If evaluates the Add only when the lookup returns
                        ' Nothing.
                        cols(i) = If(dataTable.Columns(r.Names(i)), dataTable.Columns.Add(r.Names(i), r.FieldType(i)))
                    Next
                    ' BeginLoadData suspends notifications, index upkeep and constraints while
                    ' rows are added; EndLoadData turns them back on.
                    dataTable.BeginLoadData()
                    For Each row In r.Rows
                        Dim dr = dataTable.NewRow()
                        For i = 0 To cols.Length - 1
                            dr(cols(i)) = row(i)
                        Next
                        dataTable.Rows.Add(dr)
                    Next
                    dataTable.EndLoadData()
                    ' The count is the number of rows added to the table.
                    Return r.Rows.Count
                End Using
            Finally
                If wasClosed Then con.Close()
            End Try
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            ' "Table" is ADO.NET's default source table name.
            Return Fill(dataSet, "Table")
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            ' The named table is created when missing, then filled like any DataTable.
            If Not dataSet.Tables.Contains(srcTable) Then dataSet.Tables.Add(srcTable)
            Return Fill(dataSet.Tables(srcTable))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Jet's LIKE: % any run, _ one character, [list] / [!list] / [a-z] one of a set; case-insensitive.</summary>
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike
        Inherits SqliteFunction
        ''' <summary>
        ''' Compiled regexes keyed by pattern text, so each distinct pattern is translated once.
        ''' SyncLock guards the shared dictionary across threads.
        ''' </summary>
        Private Shared ReadOnly Patterns As New Dictionary(Of String, Regex)

        Public Overrides Function Invoke(args() As Object) As Object
            ' SQLite calls like(pattern, value) for "value LIKE pattern", so args(0) is the
            ' pattern. A NULL on either side returns SQL NULL and the row does not match.
            If args(0) Is Nothing OrElse TypeOf args(0) Is DBNull OrElse args(1) Is Nothing OrElse TypeOf args(1) Is DBNull Then Return Nothing
            ' The invariant culture keeps a numeric pattern such as 1.5 written with '.'.
            Dim p = Convert.ToString(args(0), CultureInfo.InvariantCulture)
            Dim re As Regex = Nothing
            SyncLock Patterns
                If Not Patterns.TryGetValue(p, re) Then
                    Dim sb As New StringBuilder("^")
                    Dim i = 0
                    While i < p.Length
                        ' The closing ']' is searched from i+2, so "[]a]" is the set of ']' and
                        ' 'a'. A '[' with fewer than two characters after it, or with no ']',
                        ' stays literal.
                        Dim j = If(p(i) = "["c AndAlso i + 2 < p.Length, p.IndexOf("]"c, i + 2), -1)
                        If p(i) = "%"c Then
                            sb.Append(".*")
                        ElseIf p(i) = "_"c Then
                            sb.Append(".")
                        ElseIf j > 0 Then
                            ' Backslash, '[' and '^' are escaped so they are literal inside the
                            ' .NET character class; only a leading '!' negates. Example: "[!0-9]x"
                            ' yields "^[^0-9]x$".
                            Dim cls = p.Substring(i + 1, j - i - 1).Replace("\", "\\").Replace("[", "\[").Replace("^", "\^")
                            sb.Append(If(cls.StartsWith("!"), "[^" & cls.Substring(1), "[" & cls) & "]")
                            i = j
                        Else
                            sb.Append(Regex.Escape(p(i)))
                        End If
                        i += 1
                    End While
                    ' The anchors make the whole value match, so "ab%" matches "ABC" but not
                    ' "xabc". Singleline lets % and _ match line breaks too.
                    re = New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    Patterns(p) = re
                End If
            End SyncLock
            ' Returns 1 or 0 because SQLite has no boolean type.
            Return If(re.IsMatch(Convert.ToString(args(1), CultureInfo.InvariantCulture)), 1, 0)
        End Function
    End Class

    ''' <summary>Translation of Jet SQL into SQLite SQL and of values in and out.</summary>
    Friend NotInheritable Class JetSql
        ''' <summary>
        ''' Dates are stored as text in this form. Zero-padded text like this sorts in date order,
        ''' so SQLite's text comparisons agree with date order.
        ''' </summary>
        Private Const Stamp = "yyyy-MM-dd HH:mm:ss"
        ''' <summary>
        ''' Matches, in order: a '…' string with '' escapes, a "…" string with "" escapes, a [name],
        ''' a #date#, a number with optional decimals, a word, a two-character operator, and any
        ''' other non-space character. Whitespace is dropped.
        ''' </summary>
        Private Shared ReadOnly Tokens As New Regex("'[^']*(?:''[^']*)*'|""[^""]*(?:""""[^""]*)*""|\[[^\]]*\]|#[^#]*#|\d+(?:\.\d+)?|[A-Za-z_@$][\w$]*|<>|<=|>=|\S", RegexOptions.Singleline)
        Private Shared ReadOnly Compare As String() = {"=", "<>", "<", ">", "<=", ">=", "LIKE"}
        ''' <summary>
        ''' Keywords that end the table list; they are needed because IsName accepts any word,
        ''' keywords included.
        ''' </summary>
        Private Shared ReadOnly EndOfTables As String() = {"WHERE", "ORDER", "GROUP", "HAVING", "SET", "VALUES"}

        ''' <summary>[name]: SQLite would take an unknown "name" for a string.</summary>
        Friend Shared Function Quote(name As String) As String
            Return "[" & name & "]"
        End Function

        Friend Shared Function IsDdl(sql As String) As Boolean
            Return Regex.IsMatch(sql & "", "^\s*(CREATE|ALTER|DROP)\b", RegexOptions.IgnoreCase)
        End Function

        Private Shared Function Bare(tok As String) As String
            Return If(tok.StartsWith("["), tok.Substring(1, tok.Length - 2), tok)
        End Function

        Private Shared Function IsName(tok As String) As Boolean
            ' Names are bracketed or start with a letter or underscore, so numbers, strings,
            ' #dates#, ? and @words never count.
            Return tok <> "" AndAlso (tok(0) = "["c OrElse Char.IsLetter(tok(0)) OrElse tok(0) = "_"c)
        End Function

        ''' <summary>
        ''' Turns the command text into SQLite SQL. The values of the ? markers (in order) go into
        ''' values, converted for the column each one meets. hints gets, per item of the select
        ''' list, the declared type of the first column named in it (Nothing for SELECT *).
        ''' </summary>
        Friend Shared Function Translate(sql As String, pars As IList(Of OleDbParameter), con As OleDbConnection, values As List(Of Object), hints As List(Of String)) As String
            Dim t = Tokens.Matches(sql & "").Cast(Of Match).Select(Function(m) m.Value).ToList()
            ' Out-of-range positions give "", so looking before the first or after the last token
            ' never throws; for example U(-1) is "".
            Dim Tk = Function(k As Integer) If(k >= 0 AndAlso k < t.Count, t(k), "")
            Dim U = Function(k As Integer) Tk(k).ToUpperInvariant()
            ' The tables the statement names: after FROM / INTO / UPDATE, comma separated.
            Dim tables As New List(Of String)
            For i = 0 To t.Count - 1
                ' Only a comma continues the list. "FROM A, [B] WHERE" yields A and B, but "FROM A
                ' INNER JOIN B" or "FROM A x" yields only A, since the jump by t.Count ends the
                ' loop.
                If Not {"FROM", "INTO", "UPDATE"}.Contains(U(i)) Then Continue For
                Dim k = i + 1
                While k < t.Count AndAlso IsName(t(k)) AndAlso Not EndOfTables.Contains(U(k))
                    tables.Add(Bare(t(k)))
                    k += If(U(k + 1) = ",", 2, t.Count)
                End While
            Next
            ' Table and column of a name token: "tb.col" / [tb.col] names its table, otherwise the first table that has the column.
            Dim Find = Function(tok As String) As String()
                           If Not IsName(tok) Then Return Nothing
                           Dim n = Bare(tok), dot = n.IndexOf("."c)
                           ' Only a bracketed [tb.col] stays one token with a dot, because the
                           ' word pattern excludes '.'. If tb has no such column, the whole name
                           ' is searched in the statement's tables.
                           If dot > 0 AndAlso con.ColumnType(n.Substring(0, dot), n.Substring(dot + 1)) <> "" Then Return {n.Substring(0, dot), n.Substring(dot + 1)}
                           ' The first listed table with the column wins. With Orders and
                           ' Customers listed and Name only in Customers, [Name] resolves to
                           ' Customers.
                           Dim tb = tables.FirstOrDefault(Function(x) con.ColumnType(x, n) <> "")
                           Return If(tb Is Nothing, Nothing, {tb, n})
                       End Function
            Dim TypeOfName = Function(tok As String) As String
                                 Dim f = Find(tok)
                                 Return If(f Is Nothing, "", con.ColumnType(f(0), f(1)))
                             End Function
            ' INSERT INTO t (c1, c2 ...) VALUES (v1, v2 ...): the column each value goes into.
            Dim target As New Dictionary(Of Integer, String)
            Dim vi = t.FindIndex(Function(x) x.ToUpperInvariant() = "VALUES")
            If U(0) = "INSERT" AndAlso vi > 0 Then
                ' Names at parenthesis depth 1 before VALUES form the column list. The '(' raises
                ' depth before the test, so it is never taken as a name.
                Dim cols = New List(Of String), depth = 0, n = 0
                For k = 0 To vi - 1
                    If t(k) = "(" Then depth += 1
                    If depth = 1 AndAlso IsName(t(k)) Then cols.Add(t(k))
                    If t(k) = ")" Then depth -= 1
                Next
                ' Starts after VALUES and its '('. Each comma moves to the next column, so in
                ' "VALUES (?, 'x')" the ? meets the first listed column and 'x' the second.
                For k = vi + 2 To t.Count - 1
                    If t(k) = "," Then n += 1 Else If n < cols.Count Then target(k) = cols(n)
                Next
            End If
            ' Elsewhere the column a value is compared with or assigned to: col op v, v op col, col BETWEEN v AND v.
            Dim ColumnFor = Function(k As Integer) As String
                                If target.ContainsKey(k) Then Return TypeOfName(target(k))
                                Dim c As String = Nothing
                                ' For "[Price] > ?" c is [Price]; for "BETWEEN ? AND ?" both
                                ' values find the column four or two tokens back. SET [a] = ? is
                                ' covered because "=" is in Compare.
                                If Compare.Contains(U(k - 1)) OrElse U(k - 1) = "BETWEEN" Then
                                    c = Tk(k - 2)
                                ElseIf U(k - 1) = "AND" AndAlso U(k - 3) = "BETWEEN" Then
                                    c = Tk(k - 4)
                                ElseIf Compare.Contains(U(k + 1)) Then
                                    c = Tk(k + 2)
                                End If
                                ' A #date# on the other side is not a column. Any other non-name,
                                ' such as a number, resolves to "" through TypeOfName.
                                Return If(c Is Nothing OrElse c.StartsWith("#"), "", TypeOfName(c))
                            End Function

            Dim sb As New StringBuilder, limit As String = Nothing, p = 0
            ' inList holds only while a SELECT's list is being read. lvl counts parentheses so
            ' commas inside a function call do not split items. itemStart 1 skips the SELECT
            ' token.
            Dim inList = U(0) = "SELECT", lvl = 0, itemStart = 1
            For i = 0 To t.Count - 1
                Dim tok = t(i), up = U(i)
                If inList AndAlso lvl = 0 AndAlso (tok = "," OrElse up = "FROM") AndAlso itemStart < i Then
                    ' End of a select-list item: note its type, and name a lone [tb.col] "tb.col" when another table has col too (as Jet does).
                    Dim item = t.GetRange(itemStart, i - itemStart)
                    ' Clearing the caller's list and dropping the local reference leaves no hints
                    ' at all once * appears, because result positions no longer follow the list.
                    If hints IsNot Nothing AndAlso item.SequenceEqual({"*"}) Then hints.Clear() : hints = Nothing
                    ' The hint is the type of the first name in the item that resolves. For
                    ' "SUM([Price]) AS Total" with Price CURRENCY, the sum reads back as Decimal.
                    If hints IsNot Nothing Then hints.Add(If(item.Select(TypeOfName).FirstOrDefault(Function(x) x <> ""), ""))
                    Dim f = If(item.Count = 1, Find(item(0)), Nothing)
                    ' The alias is written before the ',' or FROM token that follows. For a lone
                    ' [Orders.ID] when two listed tables have ID, the result column is named
                    ' "Orders.ID".
                    If f IsNot Nothing AndAlso Bare(item(0)).Contains(".") AndAlso tables.Where(Function(x) con.ColumnType(x, f(1)) <> "").Count > 1 Then sb.Append(" AS " & Quote(f(0) & "." & f(1)))
                    itemStart = i + 1
                End If
                If up = "FROM" Then inList = False
                If tok = "(" Then lvl += 1
                If tok = ")" Then lvl -= 1
                ' TOP n is dropped and n saved for a LIMIT at the end. i skips n, and itemStart
                ' moves past it so n is not part of the first item.
                If up = "TOP" AndAlso (U(i - 1) = "SELECT" OrElse U(i - 1) = "DISTINCT") Then
                    limit = t(i + 1) : itemStart = i + 2 : i += 1 : Continue For
                ElseIf up = "DISTINCT" AndAlso U(i - 1) = "SELECT" Then
                    ' Skipping DISTINCT keeps "SELECT DISTINCT *" an item of just "*".
                    itemStart = i + 1
                ElseIf tok = "*" AndAlso U(i - 1) = "DELETE" Then
                    ' SQLite accepts only DELETE FROM, so the star is dropped.
                    Continue For
                End If
                ' Every token is preceded by one space, so the SQL begins with a space.
                sb.Append(" "c)
                ' A lone unmatched quote character maps to ' ' and is copied unchanged by Case
                ' Else.
                Select Case If(tok = "'" OrElse tok = """", " "c, tok(0))
                    Case "["c
                        Dim f = Find(tok), n = Bare(tok)
                        ' A resolved [tb.col] becomes [tb].[col]. Any other bracketed name, such
                        ' as [Order Date] or an unresolved [tb.col], stays one quoted name.
                        sb.Append(If(f IsNot Nothing AndAlso n.Contains("."), Quote(f(0)) & "." & Quote(f(1)), Quote(n)))
                    Case "?"c
                        ' Too few parameters throws with Jet's message; extra parameters are
                        ' ignored.
                        If p >= pars.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
                        values.Add(ToColumn(pars(p).Value, ColumnFor(i)))
                        sb.Append("@p" & p) : p += 1
                    Case "#"c
                        ' The literal becomes quoted text in Stamp form, the same form ToColumn
                        ' stores.
                        sb.Append(Literal(Format(JetDate(tok.Trim("#"c)))))
                    Case "'"c, """"c
                        ' Doubled quote characters are undone. A "…" string is re-quoted with
                        ' single quotes by Literal.
                        Dim k = Kind(ColumnFor(i)), s = tok.Substring(1, tok.Length - 2).Replace(New String(tok(0), 2), tok(0))
                        ' Text or unknown columns keep the string. Otherwise it is converted, so
                        ' '12.5' against a DOUBLE column becomes 12.5 and 'Yes' against YESNO
                        ' becomes -1.
                        sb.Append(Literal(If(k = "T"c OrElse k = "?"c, s, ToColumn(s, ColumnFor(i)))))
                    Case Else
                        sb.Append(tok)
                End Select
            Next
            ' LIMIT goes last, after any ORDER BY, where SQLite expects it.
            If limit IsNot Nothing Then sb.Append(" LIMIT " & limit)
            Return sb.ToString()
        End Function

        Private Shared Function Literal(v As Object) As String
            ' DBNull comes from ToColumn for blank non-text values.
            If TypeOf v Is DBNull Then Return "NULL"
            If TypeOf v Is String Then Return "'" & CStr(v).Replace("'", "''") & "'"
            ' The invariant culture keeps '.' as the decimal point in numeric literals.
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Format(d As Date) As String
            Return d.ToString(Stamp, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>B yes/no, D date, I whole number, N other number, T text, ? no column.</summary>
        Private Shared Function Kind(decl As String) As Char
            ' Tests run in this order. DATETIME is D, TINYINT is I, DOUBLE and CURRENCY are N, and
            ' MEMO or VARCHAR fall through to T.
            If decl = "" Then Return "?"c
            If decl.Contains("YESNO") OrElse decl.Contains("BOOL") OrElse decl = "BIT" Then Return "B"c
            If decl.Contains("DATE") OrElse decl.Contains("TIME") Then Return "D"c
            If decl.Contains("INT") Then Return "I"c
            If {"CURRENCY", "MONEY", "DOUB", "REAL", "FLOA", "NUM", "DEC"}.Any(Function(x) decl.Contains(x)) Then Return "N"c
            Return "T"c
        End Function

        ''' <summary>The .NET type Jet reads back for a declared type (Nothing for text and unknown).</summary>
        Friend Shared Function TypeFor(decl As String) As Type
            Select Case Kind(decl)
                Case "B"c : Return GetType(Boolean)
                Case "D"c : Return GetType(Date)
                Case "I"c : Return GetType(Integer)
                ' Currency and money read as Decimal; every other non-integer number reads as
                ' Double.
                Case "N"c : Return If(decl.Contains("CURRENCY") OrElse decl.Contains("MONEY"), GetType(Decimal), GetType(Double))
                Case "T"c : Return GetType(String)
            End Select
            Return Nothing
        End Function

        Private Shared Function Mismatch() As Exception
            Return New InvalidCastException("Data type mismatch in criteria expression.")
        End Function

        ''' <summary>A number typed the way the user's culture writes it ("£1,234.50", "12.5").</summary>
        Private Shared Function Number(s As String) As Double
            Dim d As Double
            ' NumberStyles.Any allows currency symbols, group separators and parentheses. The
            ' current culture is tried first, then the invariant one, before the mismatch is
            ' thrown.
            If Double.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) OrElse Double.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
            Throw Mismatch()
        End Function

        ''' <summary>A value as stored in a column of the declared type: yes/no -1/0, numbers, dates as text 'yyyy-MM-dd HH:mm:ss'.</summary>
        Friend Shared Function ToColumn(v As Object, decl As String) As Object
            Dim k = Kind(decl)
            ' A yes/no column gets 0 rather than NULL for Nothing, DBNull or an empty string.
            If k = "B"c AndAlso (v Is Nothing OrElse TypeOf v Is DBNull OrElse v.Equals("")) Then Return 0
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim s = TryCast(v, String)
            ' Strings for non-text columns are trimmed, and a blank one becomes NULL. Text and
            ' unknown columns keep the string untouched.
            If s IsNot Nothing AndAlso k <> "T"c AndAlso k <> "?"c Then
                s = s.Trim()
                If s = "" Then Return DBNull.Value
            End If
            ' A Boolean becomes -1 or 0 for every kind except text, including an unknown column.
            If TypeOf v Is Boolean AndAlso k <> "T"c Then Return If(CBool(v), -1, 0)
            Select Case k
                Case "B"c
                    If s IsNot Nothing Then
                        Select Case s.ToUpperInvariant()
                            Case "TRUE", "YES", "ON" : Return -1
                            Case "FALSE", "NO", "OFF" : Return 0
                        End Select
                    End If
                    ' Other strings must parse as numbers, so "2" gives -1 and "abc" throws the
                    ' mismatch.
                    Return If(If(s Is Nothing, Convert.ToDouble(v), Number(s)) <> 0, -1, 0)
                Case "I"c, "N"c
                    If TypeOf v Is Date Then Throw Mismatch()
                    Dim d = If(s Is Nothing, Convert.ToDouble(v), Number(s))
                    ' CLng rounds half to even ("2.5" gives 2, "3.5" gives 4) and throws
                    ' OverflowException beyond Long. Currency keeps four places, so 1.23456
                    ' becomes 1.2346.
                    Return If(k = "I"c, CObj(CLng(d)), If(decl.Contains("CURRENCY"), Math.Round(d, 4), d))
                Case "D"c
                    If TypeOf v Is Date Then Return Format(CDate(v))
                    Dim d As Date
                    ' Only strings parse as dates in the current culture; a number or other
                    ' non-date for a date column throws the mismatch.
                    If s IsNot Nothing AndAlso Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return Format(d)
                    Throw Mismatch()
                Case "T"c
                    Return If(s, CStr(v))
            End Select
            ' With no known column, a Date still goes in as Stamp text and a Decimal goes in as
            ' Double.
            If TypeOf v Is Date Then Return Format(CDate(v))
            If TypeOf v Is Decimal Then Return CDbl(v)
            Return v
        End Function

        ''' <summary>
        ''' A #date# literal as Jet reads it: a/b/c is month/day/year when that is a valid date, else
        ''' day/month/year (yyyy/m/d when the first part has four digits); other forms, such as
        ''' "14 December 2026", in the current culture.
        ''' </summary>
        Friend Shared Function JetDate(s As String) As Date
            s = s.Trim()
            ' The groups are three numbers separated by '/', '.' or '-', then any remaining time
            ' text.
            Dim m = Regex.Match(s, "^(\d{1,4})[/.-](\d{1,2})[/.-](\d{1,4})(.*)$")
            Dim d As Date, time As Date
            ' The time is parsed with NoCurrentDateDefault and only its TimeOfDay is added.
            ' Unparsable trailing text sends the whole string to the culture fallback.
            If m.Success AndAlso (m.Groups(4).Value.Trim() = "" OrElse Date.TryParse(m.Groups(4).Value, CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, time)) Then
                Dim a = CInt(m.Groups(1).Value), b = CInt(m.Groups(2).Value), c = CInt(m.Groups(3).Value)
                If m.Groups(1).Value.Length = 4 Then
                    d = New Date(a, b, c)
                Else
                    ' Two-digit years below 30 get 2000 added; 30 to 99 get 1900.
                    If c < 100 Then c += If(c < 30, 2000, 1900)
                    ' For 4/13 with a valid month of 4 and day 13, month/day is kept. For 13/4 the
                    ' first part exceeds 12, so it is read as day 13, month 4.
                    d = If(a <= 12 AndAlso b <= Date.DaysInMonth(c, a), New Date(c, a, b), New Date(c, b, a))
                End If
                Return d.Add(time.TimeOfDay)
            End If
            ' Other forms try the current culture, then the invariant one. Anything else throws
            ' Jet's syntax-error message.
            If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Throw New FormatException("Syntax error in date in query expression '#" & s & "#'.")
        End Function

        ''' <summary>A value read from SQLite as Jet would give it, by the column's declared type (or the hint).</summary>
        Friend Shared Function ReadValue(r As SqliteDataReader, i As Integer, decl As String) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Dim v As Object
            Try
                v = r.GetValue(i)
            Catch ex As FormatException
                v = r.GetString(i)
            End Try
            Select Case Kind(decl)
                ' Stored -1 or any non-zero number reads as True, and 0 as False.
                Case "B"c : If Not TypeOf v Is Boolean Then v = Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                ' Stamp text parses back with the invariant culture.
                Case "D"c : If TypeOf v Is String Then v = Date.Parse(CStr(v), CultureInfo.InvariantCulture)
                Case "N"c : If decl.Contains("CURRENCY") AndAlso Not TypeOf v Is Decimal Then v = CDec(Math.Round(Convert.ToDouble(v, CultureInfo.InvariantCulture), 4))
            End Select
            ' Longs that fit in Integer are narrowed for every column kind, COUNT(*) included;
            ' larger values stay Long.
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then v = CInt(v)
            Return v
        End Function
    End Class

End Namespace
