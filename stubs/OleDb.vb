' Stand-in for System.Data.OleDb over Jet/Access (Mono's OleDb only throws NotImplementedException and
' Jet can't be had here): the OleDb classes the program calls, handing the SQL on to SQLite through
' Mono.Data.Sqlite. It is compiled into the program, so these types win over System.Data's.
' The Access SQL the program uses is made to work as Jet gives it: cdate, format, val, "&", "mod",
' SELECT ... INTO, INSERT INTO t SELECT with fewer columns (matched by name), text compared without
' regard to case, Number columns read back as Double.
Imports System.IO
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly file As String
        Friend Inner As SqliteConnection
        Friend Pending As OleDbTransaction

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(CDateFunction))
            SqliteFunction.RegisterFunction(GetType(FormatFunction))
            SqliteFunction.RegisterFunction(GetType(ValFunction))
        End Sub

        ''' <summary>Takes "Data Source=FILE"; the Jet password is ignored.</summary>
        Public Sub New(ByVal connectionString As String)
            For Each part In connectionString.Split(";"c)
                Dim pair = part.Split(New Char() {"="c}, 2)
                If pair.Length < 2 Then Continue For
                Select Case pair(0).Trim().ToLowerInvariant()
                    Case "data source" : file = pair(1).Trim()
                End Select
            Next
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>Opens the file in the current folder; a missing one is made from the schema
        ''' (FILE.sql) that ships beside the program. As Jet, an open connection can't be opened again.</summary>
        Public Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim path = IO.Path.GetFullPath(file)
            Dim isNew = Not IO.File.Exists(path)
            Inner = New SqliteConnection("Data Source=" & path & ";Version=3")
            Inner.Open()
            If isNew Then
                Dim schema = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, IO.Path.ChangeExtension(IO.Path.GetFileName(file), ".sql"))
                If IO.File.Exists(schema) Then
                    Using command As New SqliteCommand(IO.File.ReadAllText(schema), Inner)
                        command.ExecuteNonQuery()
                    End Using
                End If
            End If
        End Sub

        ''' <summary>As OleDb, one local transaction at a time; Close rolls back one still pending.</summary>
        Public Function BeginTransaction() As OleDbTransaction
            If Pending IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            Pending = New OleDbTransaction(Me)
            Return Pending
        End Function

        Public Sub Close()
            If Inner Is Nothing Then Return
            If Pending IsNot Nothing Then Pending.Rollback()
            Inner.Close()
            Inner = Nothing
        End Sub

        ''' <summary>The SQLite command for Jet's SQL, with the parameters bound by position. As OleDb,
        ''' a command must carry the connection's pending transaction, and only that one.</summary>
        Friend Function Prepare(ByVal sql As String, ByVal parameters As OleDbParameterCollection, ByVal transaction As OleDbTransaction) As SqliteCommand
            If transaction IsNot Pending Then Throw New InvalidOperationException("Execute requires the command to have a transaction object when the connection assigned to the command is in a pending local transaction.")
            Dim command As New SqliteCommand(Translate(sql), Inner)
            For Each value In parameters.Values
                command.Parameters.Add(New SqliteParameter() With {.Value = value})
            Next
            Return command
        End Function

        Private Function Translate(ByVal sql As String) As String
            ' Outside string literals: "&" joins text, "mod" is the remainder, Jet's text type is NOCASE.
            Dim pieces = Regex.Split(sql, "('(?:[^']|'')*')")
            For i = 0 To pieces.Length - 1 Step 2
                pieces(i) = pieces(i).Replace("&", "||")
                pieces(i) = Regex.Replace(pieces(i), "\bmod\b", "%", RegexOptions.IgnoreCase)
                If Regex.IsMatch(sql, "^\s*create\s+table", RegexOptions.IgnoreCase) Then
                    pieces(i) = Regex.Replace(pieces(i), "\btext\b", "TEXT COLLATE NOCASE", RegexOptions.IgnoreCase)
                End If
            Next
            sql = String.Concat(pieces)
            Dim m = Regex.Match(sql, "^\s*select\s+(.*?)\s+into\s+(\S+)\s+from\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then Return "create table " & m.Groups(2).Value & " as select " & m.Groups(1).Value & " from " & m.Groups(3).Value
            m = Regex.Match(sql, "^\s*insert\s+into\s+([\w\[\]]+)\s+(select\s.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                Dim names = ColumnNames(m.Groups(2).Value)
                If names.Count < TableColumnCount(m.Groups(1).Value) Then
                    Return "insert into " & m.Groups(1).Value & "([" & String.Join("],[", names) & "]) " & m.Groups(2).Value
                End If
            End If
            Return sql
        End Function

        Private Function ColumnNames(ByVal selectSql As String) As List(Of String)
            Dim names As New List(Of String)
            Using command As New SqliteCommand(selectSql & " limit 0", Inner)
                ' The select's own "?" are bound later by the insert; here any value serves.
                For Each c In selectSql.Where(Function(ch) ch = "?"c)
                    command.Parameters.Add(New SqliteParameter() With {.Value = DBNull.Value})
                Next
                Using reader = command.ExecuteReader()
                    For i = 0 To reader.FieldCount - 1
                        names.Add(reader.GetName(i))
                    Next
                End Using
            End Using
            Return names
        End Function

        Private Function TableColumnCount(ByVal table As String) As Integer
            Using command As New SqliteCommand("select * from " & table & " limit 0", Inner)
                Using reader = command.ExecuteReader()
                    Return reader.FieldCount
                End Using
            End Using
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>Binds by position to the next "?", whatever the name.</summary>
        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            Values.Add(If(value, DBNull.Value))
        End Sub
    End Class

    Public Class OleDbTransaction
        Private ReadOnly connection As OleDbConnection
        Private ReadOnly inner As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection)
            Me.connection = connection
            inner = connection.Inner.BeginTransaction()
        End Sub

        Public Sub Commit()
            inner.Commit()
            connection.Pending = Nothing
        End Sub

        Public Sub Rollback()
            inner.Rollback()
            connection.Pending = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(sql, connection)
            Me.Transaction = transaction
        End Sub

        ''' <summary>Runs the statement on the open connection and returns the rows affected.</summary>
        Public Function ExecuteNonQuery() As Integer
            If Connection.Inner Is Nothing Then Throw New InvalidOperationException("ExecuteNonQuery requires an open connection.")
            Using command = Connection.Prepare(CommandText, Parameters, Transaction)
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        ''' <summary>Adds the rows to the named table of the set and returns their count. A closed
        ''' connection is opened for the call and closed again; an open one is left open.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal tableName As String) As Integer
            Dim connection = SelectCommand.Connection
            Dim opened = connection.Inner Is Nothing
            If opened Then connection.Open()
            Try
                Using command = connection.Prepare(SelectCommand.CommandText, SelectCommand.Parameters, SelectCommand.Transaction)
                    Using reader = command.ExecuteReader()
                        Dim rows As New List(Of Object())
                        While reader.Read()
                            Dim values(reader.FieldCount - 1) As Object
                            reader.GetValues(values)
                            rows.Add(values)
                        End While
                        Dim table = If(dataSet.Tables(tableName), dataSet.Tables.Add(tableName))
                        Dim ordinals(reader.FieldCount - 1) As Integer
                        For i = 0 To reader.FieldCount - 1
                            Dim name = reader.GetName(i)
                            If Not table.Columns.Contains(name) Then table.Columns.Add(name, ColumnType(reader.GetDataTypeName(i), rows, i))
                            ordinals(i) = table.Columns(name).Ordinal
                        Next
                        For Each values In rows
                            Dim row = table.NewRow()
                            For i = 0 To values.Length - 1
                                row(ordinals(i)) = ToColumn(values(i), table.Columns(ordinals(i)).DataType)
                            Next
                            table.Rows.Add(row)
                        Next
                        Return rows.Count
                    End Using
                End Using
            Finally
                If opened Then connection.Close()
            End Try
        End Function

        ''' <summary>Text for text columns, Double for Jet's Number columns and numeric results; text where no value tells.</summary>
        Private Shared Function ColumnType(ByVal declared As String, ByVal rows As List(Of Object()), ByVal i As Integer) As Type
            declared = If(declared, "").ToUpperInvariant()
            If declared.Contains("CHAR") OrElse declared.Contains("TEXT") Then Return GetType(String)
            If declared <> "" Then Return GetType(Double)
            Dim numeric = False
            For Each values In rows
                If values(i) Is DBNull.Value OrElse values(i) Is Nothing Then Continue For
                If Not (TypeOf values(i) Is Long OrElse TypeOf values(i) Is Double OrElse TypeOf values(i) Is Integer) Then Return GetType(String)
                numeric = True
            Next
            Return If(numeric, GetType(Double), GetType(String))
        End Function

        Private Shared Function ToColumn(ByVal value As Object, ByVal type As Type) As Object
            If value Is Nothing OrElse value Is DBNull.Value Then Return DBNull.Value
            If type Is GetType(Double) Then
                Dim number As Double
                If Double.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, number) Then Return number
                Return DBNull.Value
            End If
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Jet's cdate on dd-MM-yyyy text (a time may follow): yyyy-MM-dd text, which sorts
    ''' and compares as dates do; NULL where the text is no date.</summary>
    <SqliteFunction(Name:="cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class CDateFunction
        Inherits SqliteFunction

        Friend Shared Function ToDate(ByVal value As Object, ByRef result As Date) As Boolean
            Dim text = Convert.ToString(value, CultureInfo.InvariantCulture).Trim()
            Dim m = Regex.Match(text, "^(\d{1,2})-(\d{1,2})-(\d{4})(\s|$)")
            If m.Success Then
                Try
                    result = New Date(CInt(m.Groups(3).Value), CInt(m.Groups(2).Value), CInt(m.Groups(1).Value))
                    Return True
                Catch ex As ArgumentOutOfRangeException
                    Return False
                End Try
            End If
            Return Date.TryParseExact(text, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim result As Date
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value OrElse Not ToDate(args(0), result) Then Return DBNull.Value
            Return result.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Jet's format with the patterns the program uses: '0.00000', '0.00', 'mmm', 'yyyy'.</summary>
    <SqliteFunction(Name:="format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FormatFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Dim pattern = Convert.ToString(args(1)).ToLowerInvariant()
            If pattern = "mmm" OrElse pattern = "yyyy" Then
                Dim day As Date
                If Not CDateFunction.ToDate(args(0), day) Then Return DBNull.Value
                Return day.ToString(If(pattern = "mmm", "MMM", "yyyy"), CultureInfo.InvariantCulture)
            End If
            Dim number As Double
            If Not Double.TryParse(Convert.ToString(args(0), CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, number) Then Return Convert.ToString(args(0))
            Return number.ToString(pattern, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Jet's val: the number the text starts with, 0 where there is none.</summary>
    <SqliteFunction(Name:="val", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class ValFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return 0.0
            Return Microsoft.VisualBasic.Conversion.Val(Convert.ToString(args(0), CultureInfo.InvariantCulture))
        End Function
    End Class

End Namespace
