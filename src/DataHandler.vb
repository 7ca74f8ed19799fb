Imports System.Data
Imports System.Data.OleDb

''' <summary>
''' Shared settings and the last reader and connection used. The helpers build their own connections
''' from strConnection, so RefreshStrConn must run after any conn* field changes.
''' </summary>
Module DataHandler
    Public connDataSource As String = ""
    Public connID As String = ""
    Public connPassword As String = ""
    Public connCatelog As String = ""
    Public strConnection As String = ""
    Public DR As OleDbDataReader
    Public con As OleDbConnection
    Public myAdapter As OleDbDataAdapter

    '/////////////////////
    'Refresh String Connection
    '/////////////////////////

    Public Sub RefreshStrConn()
        ' Current Language=British makes SQL Server read date literals as day/month/year, which
        ' matches the dd/MM/yyyy text from StdDate.
        strConnection = "Provider=SQLOLEDB;Data Source=" + connDataSource + ";Persist Security Info=True;Password=" + connPassword + ";User ID=" + connID + ";Initial Catalog=" + connCatelog + ";Current Language=British"
    End Sub

    '/////////////////////
    'With Reader (Get Data From Table) Not Use Need Close Reader
    '/////////////////////////

    Public Function GetDataReader(ByVal strSQL As String, ByVal ParamArray Values() As Object) As OleDbDataReader
        '/*** set all return row data into reader
        Dim olecmd As New OleDbCommand
        With olecmd
            ' CloseConnection ties this connection to the reader, so it stays open until the
            ' caller closes the returned reader.
            .Connection = New OleDbConnection(strConnection)
            '//// open database
            .Connection.Open()
            '//// set sql command
            .CommandText = strSQL
            AddParameters(olecmd, Values)
            '/// execute sql (can use both execute and readed)
            Try
                DR = .ExecuteReader(CommandBehavior.CloseConnection)
            Catch
                ' No reader exists to close the connection.
                .Connection.Close()
                Throw
            End Try
        End With
        ' The reader is also kept in the shared DR, and the next call here or in ExecuteSQL
        ' replaces it.
        Return DR
    End Function

    '/////////////////////
    'Get DataSet

    '/////////////////////////

    Public Function GetDataSet(ByVal strSQL As String) As DataSet
        ' An error reaches the caller, as in ExecuteScalar.
        Try
            'Connect Server
            Dim myAdapter As New OleDbDataAdapter(strSQL, strConnection)
            Dim myData As New DataSet()
            myAdapter.Fill(myData)
            Return myData
        Catch ex As Exception
            Throw
        End Try
    End Function

    '/////////////////////
    'Get DataTable

    '/////////////////////////

    Public Function GetDataTable(ByVal strSQL As String, ByVal ParamArray Values() As Object) As DataTable
        Dim myTable As DataTable = Nothing
        Try
            'Connect Server
            Dim myAdapter As New OleDbDataAdapter(strSQL, strConnection)
            AddParameters(myAdapter.SelectCommand, Values)
            myTable = New DataTable()
            myAdapter.Fill(myTable)
        Catch ex As Exception
            ' A failed query is not shown as an empty result.
            Throw
        End Try
        Return myTable
    End Function

    '/////////////////////
    'With output paramete (Insert,update,delete,nonexecutequery)

    '/////////////////////////

    Public Sub ExecuteSQL(ByVal strSQL As String, ByRef strNewId As String, ByVal ParamArray Values() As Object)
        Dim Olecmd As New OleDbCommand


        '//// open connection
        con = New OleDbConnection(strConnection)
        '//// init read data into reader
        Olecmd = New OleDbCommand("", con)
        Olecmd.Connection = con
        '//// close database if opened
        con.Close()
        '//// open database
        con.Open()
        Try
            '//// set sql command
            Olecmd.CommandText = strSQL
            AddParameters(Olecmd, Values)
            '//// execute sql (can use both execute and readed)
            Olecmd.ExecuteNonQuery()
            '//// read new id
            With Olecmd
                ' This runs on the same open connection right after the statement so @@IDENTITY sees
                ' that session's last identity value. If there is none, the value is NULL and strNewId
                ' becomes "".
                .CommandText = "SELECT @@IDENTITY AS NewID"
                .Parameters.Clear()
                ' CloseConnection closes con once this reader is closed. DR is dropped without Close,
                ' so the con.Close below is what ends the connection.
                DR = .ExecuteReader(CommandBehavior.CloseConnection)
                If DR.Read() Then         '  // if have data
                    strNewId = DR("NewId") & ""
                End If
                DR = Nothing
            End With
        Finally
            '//// close database
            con.Close()
        End Try

    End Sub

    '/////////////////////
    'Bind values to the ? placeholders, in order
    '/////////////////////////
    Private Sub AddParameters(ByVal Olecmd As OleDbCommand, ByVal Values() As Object)
        For Each Value As Object In Values
            Olecmd.Parameters.AddWithValue("?", Value)
        Next
    End Sub

    '//////////
    'Execute Scalar

    '////////////////////
    Public Function ExecuteScalar(ByVal strSQL As String)

        Dim Olecmd As New OleDbCommand
        Dim RtnValue As Object
        Try
            With Olecmd
                .Connection = New OleDbConnection(strConnection)
                .Connection.Open()
                .CommandText = strSQL
                ' This is the first column of the first row: Nothing when there are no rows, and
                ' DBNull.Value when that value is NULL.
                RtnValue = .ExecuteScalar
            End With
        Catch ex As Exception
            Throw
        Finally
            Olecmd.Connection.Close()
        End Try

        Return RtnValue

    End Function

    '/////////////////////
    'Open Connection to DB Server
    '/////////////////////////

    Public Sub OpenConn()
        Try
            con = Nothing
            con = New OleDbConnection()
            ' This replaces the shared con. On failure the user sees a message box and con remains
            ' an unopened connection.
            con = New OleDbConnection(strConnection)
            con.Open()
        Catch ex As Exception
            MsgBox("Connect to DB error", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    '/////////////////////
    'Close Connection to DB Server
    '/////////////////////////
    Public Sub CloseConn()
        Try
            con.Close()
            con = Nothing
        Catch ex As Exception
            MsgBox(ex, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub


End Module
