' Stand-in for the Jet OLE DB engine behind System.Data.OleDb, which Mono lacks. It compiles into
' Arrows.exe and hands the work to SQLite through Mono.Data.Sqlite: the file named by Data Source
' (the password is ignored) is created from the schema script beside it (SAARROWS.sql for
' SAARROWS.SAD) when it does not exist. Only the Jet dialect that the program's SQL uses is taken:
' #MM/dd/yyyy# date literals, + joining text, ? parameters by position, and dates passed as text.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Dim file As String = Nothing
            For Each part As String In ConnectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    file = pair(1).Trim().Replace("\"c, Path.DirectorySeparatorChar)
                End If
            Next
            Dim isNew As Boolean = Not IO.File.Exists(file)
            Sqlite = New SqliteConnection("Data Source=" & file)
            Sqlite.Open()
            If isNew Then
                Using cmd As SqliteCommand = Sqlite.CreateCommand()
                    cmd.CommandText = IO.File.ReadAllText(Path.ChangeExtension(file, ".sql"))
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend Values As New List(Of Object)

        ''' <summary>
        ''' Binds by position as OleDb does, but returns the value, not the OleDbParameter that
        ''' System.Data.OleDb returns.
        ''' </summary>
        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As Object
            Values.Add(value)
            Return value
        End Function

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Private Const StoredDate As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly DateText As New Regex("^\d{1,2}/\d{1,2}/\d{4}( \d{1,2}:\d{2}(:\d{2})?( [AP]M)?)?$")

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        Public Sub Prepare()
        End Sub

        ''' <summary>
        ''' Jet's text into SQLite's: outside the quoted strings, #date# literals become the stored
        ''' date text, + beside a quoted string becomes ||, and each ? becomes @pN.
        ''' </summary>
        Private Function Translate() As String
            Dim sb As New StringBuilder
            Dim n As Integer = 0
            Dim parts() As String = Regex.Split(CommandText, "('(?:[^']|'')*')")
            For i As Integer = 0 To parts.Length - 1
                Dim part As String = parts(i)
                If i Mod 2 = 0 Then
                    part = Regex.Replace(part, "#([^#]+)#", Function(m) "'" & ToStored(m.Groups(1).Value) & "'")
                    If i > 0 Then part = Regex.Replace(part, "^(\s*)\+", "$1||")
                    ' Only a + that touches a quoted string becomes ||: 'A' + NAME gives 'A' ||
                    ' NAME, but NAME + CODE stays numeric addition in SQLite, where Jet joins the
                    ' text.
                    If i < parts.Length - 1 Then part = Regex.Replace(part, "\+(\s*)$", "||$1")
                    part = Regex.Replace(part, "\?", Function(m)
                                                         n += 1
                                                         Return "@p" & n
                                                     End Function)
                End If
                sb.Append(part)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function ToStored(ByVal text As String) As String
            Return Date.Parse(text.Trim(), CultureInfo.InvariantCulture).ToString(StoredDate, CultureInfo.InvariantCulture)
        End Function

        Private Function Build() As SqliteCommand
            Dim cmd As SqliteCommand = Connection.Sqlite.CreateCommand()
            cmd.CommandText = Translate()
            For i As Integer = 0 To Parameters.Values.Count - 1
                Dim value As Object = Parameters.Values(i)
                If TypeOf value Is Date Then
                    value = CDate(value).ToString(StoredDate, CultureInfo.InvariantCulture)
                ElseIf TypeOf value Is String AndAlso DateText.IsMatch(CStr(value)) Then
                    value = ToStored(CStr(value))
                End If
                cmd.Parameters.Add(New SqliteParameter("@p" & (i + 1), If(value, DBNull.Value)))
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Build()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Dim table As DataTable = Materialize("Table")
            If table.Rows.Count = 0 Then Return Nothing
            Return table.Rows(0)(0)
        End Function

        ''' <summary>
        ''' The rows are read at once, so a reader the caller leaves open holds no lock (as in Jet).
        ''' </summary>
        Public Function ExecuteReader(Optional ByVal behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Dim table As DataTable = Materialize("Table")
            ' The connection closes before the caller reads, because all rows are already held; in
            ' OleDb it closes only when the reader does.
            If (behavior And CommandBehavior.CloseConnection) <> 0 Then Connection.Close()
            Return New OleDbDataReader(table)
        End Function

        ''' <summary>
        ''' Amounts come back as Decimal, as Jet's currency does. Whole-number columns come back as
        ''' text: the program sets the keys of its bound lists as text, which .NET converts to the
        ''' column's type and Mono's ListControl does not.
        ''' </summary>
        Friend Function Materialize(ByVal name As String) As DataTable
            Dim table As New DataTable(name)
            Using cmd As SqliteCommand = Build(), reader As SqliteDataReader = cmd.ExecuteReader()
                Dim rows As New List(Of Object())
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    rows.Add(values)
                End While
                For c As Integer = 0 To reader.FieldCount - 1
                    Dim type As Type = Nothing
                    Dim declared As Boolean = Not String.IsNullOrEmpty(reader.GetDataTypeName(c))
                    For Each values As Object() In rows
                        If values(c) Is DBNull.Value Then Continue For
                        Dim t As Type = values(c).GetType()
                        If t Is GetType(Double) OrElse (Not declared AndAlso t Is GetType(Long)) Then t = GetType(Decimal)
                        If t Is GetType(Long) Then t = GetType(String)
                        ' A column whose values differ in type becomes Object, and one holding
                        ' only nulls becomes String (below), where OleDb takes the type from the
                        ' table.
                        type = If(type Is Nothing OrElse type Is t, t, GetType(Object))
                    Next
                    Dim colName As String = reader.GetName(c)
                    While table.Columns.Contains(colName)
                        colName &= "1"
                    End While
                    table.Columns.Add(colName, If(type, GetType(String)))
                Next
                For Each values As Object() In rows
                    table.Rows.Add(values)
                Next
            End Using
            Return table
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As DataTableReader

        Friend Sub New(ByVal table As DataTable)
            reader = table.CreateDataReader()
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return reader.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return reader(index)
            End Get
        End Property

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly command As OleDbCommand

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            command = New OleDbCommand(sql, connection)
        End Sub

        Public Sub New(ByVal command As OleDbCommand)
            Me.command = command
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, Optional ByVal tableName As String = "Table") As Integer
            Dim table As DataTable = command.Materialize(tableName)
            ' Each call adds a new table, so a second Fill under one table name throws
            ' DuplicateNameException, where OleDb appends the rows to the existing table.
            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
