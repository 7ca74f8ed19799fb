' Stand-in for SQL Server reached through the SQLOLEDB provider, which cannot be had here.
' These are the program's own System.Data.OleDb classes, with only the members that the program
' calls, handing the work on to SQLite through Mono.Data.Sqlite. The connection string's
' Data Source names a folder (a relative one is taken from the program's folder) and its
' Initial Catalog a database file in it; a catalog that does not exist yet is created from
' Schema.sql beside the program, its text columns compared without regard to case as in SQL
' Server's default collation. User ID and Password are taken and not checked.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Sqlite As SqliteConnection
        Private Folder As String = ""
        Private Catalog As String = "master"

        Public Sub New()
        End Sub

        Public Sub New(ByVal ConnectionString As String)
            For Each Part As String In ConnectionString.Split(";"c)
                Dim Pair() As String = Part.Split(New Char() {"="c}, 2)
                Select Case Pair(0).Trim.ToLower
                    Case "data source" : Folder = Pair(1).Trim
                    Case "initial catalog" : Catalog = Pair(1).Trim
                End Select
            Next
        End Sub

        ''' <summary>The database file of a catalog, in the Data Source folder.</summary>
        Friend Function CatalogFile(ByVal Name As String) As String
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Folder.Replace("\", "/"), Name & ".db")
        End Function

        Public Sub Open()
            Dim File As String = CatalogFile(Catalog)
            Dim IsNew As Boolean = Not IO.File.Exists(File)
            Directory.CreateDirectory(Path.GetDirectoryName(File))
            Sqlite = New SqliteConnection("Data Source=" & File & ";Version=3;Default Timeout=10")
            Sqlite.Open()
            ' The catalog master always exists and holds no tables of its own.
            If IsNew And Catalog.ToLower <> "master" Then
                Try
                    RunScript(IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql")))
                Catch
                    Close()
                    IO.File.Delete(File)
                    Throw
                End Try
            End If
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub

        ''' <summary>Runs a T-SQL script whose batches end at GO lines; a CREATE PROCEDURE batch is kept in sys_procedures.</summary>
        Private Sub RunScript(ByVal Script As String)
            Dim Cmd As New OleDbCommand("CREATE TABLE sys_procedures (name TEXT PRIMARY KEY, body TEXT)", Me)
            Cmd.ExecuteNonQuery()
            For Each Batch As String In Regex.Split(Script, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                Dim Proc As Match = Regex.Match(Batch, "^\s*CREATE\s+PROC(EDURE)?\s+(?:dbo\.)?\[?(\w+)\]?.*?\bAS\b(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If Proc.Success Then
                    Cmd.CommandText = "INSERT INTO sys_procedures (name, body) VALUES (?, ?)"
                    Cmd.Parameters.AddWithValue("?", Proc.Groups(2).Value)
                    Cmd.Parameters.AddWithValue("?", Proc.Groups(3).Value)
                ElseIf Batch.Trim <> "" Then
                    Cmd.CommandText = Regex.Replace(Batch, "\bvarchar\s*\(\s*\d+\s*\)", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
                End If
                If Batch.Trim <> "" Then Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            Next
        End Sub
    End Class

    Public Class OleDbParameter
        Public ParameterName As String
        Public Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend Items As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal ParameterName As String, ByVal Value As Object) As OleDbParameter
            Dim Parameter As New OleDbParameter With {.ParameterName = ParameterName, .Value = Value}
            Items.Add(Parameter)
            Return Parameter
        End Function

        Public Sub Clear()
            Items.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
            Me.CommandText = CommandText
            Me.Connection = Connection
        End Sub

        ''' <summary>The SQLite command for this T-SQL text, or Nothing for a statement that is carried out here.</summary>
        Private Function Prepare() As SqliteCommand
            Dim Sql As String = CommandText
            Dim Statement As Match
            If CommandType = CommandType.StoredProcedure Then
                Dim Lookup As New OleDbCommand("SELECT body FROM sys_procedures WHERE name = ?", Connection)
                Lookup.Parameters.AddWithValue("?", CommandText)
                Sql = Lookup.ExecuteScalar()
            End If
            Statement = Regex.Match(Sql, "^\s*(Backup|Restore)\s+Database\s+\[((?:[^\]]|\]\])+)\]\s+(?:To|From)\s+Disk\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            If Statement.Success Then
                Dim Catalog As String = Connection.CatalogFile(Statement.Groups(2).Value.Replace("]]", "]"))
                Dim BackupFile As String = Statement.Groups(3).Value.Replace("''", "'").Replace("\", "/")
                If Statement.Groups(1).Value.ToLower = "restore" Then
                    ' As on the server, a file that is not a backup is refused: only its header is read.
                    Dim Header(15) As Byte
                    Using Stream As FileStream = File.OpenRead(BackupFile)
                        Stream.Read(Header, 0, Header.Length)
                    End Using
                    If Text.Encoding.ASCII.GetString(Header) <> "SQLite format 3" & ChrW(0) Then Throw New IOException("The file is not a database backup: " & BackupFile)
                    File.Copy(BackupFile, Catalog, True)
                Else
                    ' The backup is a consistent copy of the catalog's database, written anew.
                    File.Delete(BackupFile)
                    Using Source As New SqliteConnection("Data Source=" & Catalog & ";Version=3;FailIfMissing=True")
                        Source.Open()
                        Using Vacuum As New SqliteCommand("VACUUM INTO ?", Source)
                            Vacuum.Parameters.Add(New SqliteParameter With {.Value = BackupFile})
                            Vacuum.ExecuteNonQuery()
                        End Using
                    End Using
                End If
                Return Nothing
            End If
            ' A file database has no other sessions to end.
            If Regex.IsMatch(Sql, "^\s*Kill\s+\d+\s*$", RegexOptions.IgnoreCase) Then Return Nothing

            Sql = Regex.Replace(Sql, "\bGetDate\(\)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "@@IDENTITY", "NULLIF(last_insert_rowid(), 0)", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "\bint\s+IDENTITY\s*\(\s*1\s*,\s*1\s*\)\s+PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "\bmaster\.dbo\.sysprocesses\b", "(SELECT 0 AS spid, 0 AS dbid WHERE 0)", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "\bdb_id\s*\(\s*'(?:[^']|'')*'\s*\)", "0", RegexOptions.IgnoreCase)

            Dim Cmd As New SqliteCommand(Sql, Connection.Sqlite)
            For Each Parameter As OleDbParameter In Parameters.Items
                If Parameter.ParameterName = "?" Then
                    Cmd.Parameters.Add(New SqliteParameter With {.Value = Parameter.Value})
                Else
                    ' A parameter not named ? is bound by name here, whereas the real OleDb
                    ' provider ignores names in command text and binds every parameter by
                    ' position.
                    Cmd.Parameters.Add(New SqliteParameter(Parameter.ParameterName, Parameter.Value))
                End If
            Next
            Return Cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim Cmd As SqliteCommand = Prepare()
            If Cmd Is Nothing Then Return -1
            Return Cmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader(Optional ByVal Behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Dim Result As New OleDbDataReader
            Dim Cmd As SqliteCommand = Prepare()
            If Cmd IsNot Nothing Then
                ' The rows are read at once, so that no lock is held while the caller reads them.
                Using Rows As SqliteDataReader = Cmd.ExecuteReader()
                    For I As Integer = 0 To Rows.FieldCount - 1
                        Result.Names.Add(Rows.GetName(I))
                    Next
                    Do While Rows.Read()
                        Dim Values(Rows.FieldCount - 1) As Object
                        For I As Integer = 0 To Rows.FieldCount - 1
                            Values(I) = ReadValue(Rows, I)
                        Next
                        Result.Rows.Add(Values)
                    Loop
                End Using
            End If
            ' With CloseConnection the connection is closed here, before the caller reads a row;
            ' the real command closes it only when the returned reader is closed.
            If (Behavior And CommandBehavior.CloseConnection) <> 0 Then Connection.Close()
            Return Result
        End Function

        ''' <summary>A DATETIME column holding text that SQLite cannot read (a date written back as it was shown) is read by the current culture.</summary>
        Private Shared Function ReadValue(ByVal Rows As SqliteDataReader, ByVal I As Integer) As Object
            If Rows.IsDBNull(I) Then Return DBNull.Value
            If Rows.GetDataTypeName(I).ToUpper <> "DATETIME" Then Return Rows.GetValue(I)
            Dim Text As String = Rows.GetString(I)
            Dim Value As DateTime
            If DateTime.TryParseExact(Text, {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Value) Then Return Value
            If DateTime.TryParse(Text, Value) Then Return Value
            Return Text
        End Function

        Public Function ExecuteScalar() As Object
            Dim Result As OleDbDataReader = ExecuteReader()
            If Not Result.Read() Then Return Nothing
            Return Result(0)
        End Function
    End Class

    Public Class OleDbDataReader
        Friend Names As New List(Of String)
        Friend Rows As New List(Of Object())
        Private Position As Integer = -1

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Rows.Count > 0
            End Get
        End Property

        Public Function Read() As Boolean
            Position += 1
            Return Position < Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal Name As String) As Object
            Get
                Dim Index As Integer = Names.FindIndex(Function(N) String.Equals(N, Name, StringComparison.OrdinalIgnoreCase))
                If Index < 0 Then Throw New IndexOutOfRangeException(Name)
                Return Rows(Position)(Index)
            End Get
        End Property

        ''' <summary>
        ''' Reading before the first Read() or past the last row fails here with
        ''' ArgumentOutOfRangeException from the list, whereas the real reader throws
        ''' InvalidOperationException when no row is current.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Object
            Get
                Return Rows(Position)(Index)
            End Get
        End Property

        ''' <summary>
        ''' Has an empty body in this stub, since the rows are already in memory; the real reader
        ''' releases its rowset here and, for CloseConnection, closes the connection at this point.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Private ConnectionString As String

        Public Sub New(ByVal SelectCommandText As String, ByVal ConnectionString As String)
            SelectCommand = New OleDbCommand(SelectCommandText, Nothing)
            Me.ConnectionString = ConnectionString
        End Sub

        Public Sub New(ByVal SelectCommandText As String, ByVal Connection As OleDbConnection)
            SelectCommand = New OleDbCommand(SelectCommandText, Connection)
        End Sub

        Public Function Fill(ByVal DataSet As DataSet) As Integer
            Return Fill(DataSet.Tables.Add("Table"))
        End Function

        Public Function Fill(ByVal Table As DataTable) As Integer
            Dim Behavior As CommandBehavior = CommandBehavior.Default
            If SelectCommand.Connection Is Nothing Then
                SelectCommand.Connection = New OleDbConnection(ConnectionString)
                SelectCommand.Connection.Open()
                Behavior = CommandBehavior.CloseConnection
            End If
            Dim Result As OleDbDataReader = SelectCommand.ExecuteReader(Behavior)
            For Each Name As String In Result.Names
                ' Every column is typed Object here, whereas the real adapter gives each column
                ' the .NET type the provider reports for it.
                Table.Columns.Add(Name, GetType(Object))
            Next
            For Each Values As Object() In Result.Rows
                Table.Rows.Add(Values)
            Next
            Return Result.Rows.Count
        End Function
    End Class

End Namespace
