''' <summary>
''' Backs up the current catalog to a .bak file in a chosen folder, and restores a chosen .bak file
''' over the database named on the form. A backup runs CheckDir first, which both validates the
''' folder and sets TodayFolder, the date prefix of the file name. A restore lists the user sessions
''' on the target database, then switches the shared connCatelog to Master and calls RefreshStrConn.
''' It then ends those sessions before running the restore. On any failure it switches back to the
''' saved catalog, and on success it exits the application.
''' </summary>
Public Class frmBackup

    ''' <summary>
    ''' Filled only by CheckDir, so BackupAction must call CheckDir before building the file name.
    ''' </summary>
    Dim TodayFolder As String
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fdDialog As New FolderBrowserDialog
        With fdDialog
            .RootFolder = Environment.SpecialFolder.Desktop
            .Description = "Save To Location"
            If .ShowDialog() = DialogResult.OK Then
                txtToLocation.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Call BackupAction()
    End Sub

    Private Sub BackupAction()
        Dim strName As String
        Dim strSQL As String
        Dim ex As Exception
        If CheckDir() = False Then
            Exit Sub
        End If
        Try
            ' The file is folder\prefix_catalog, and ".bak" is appended inside the SQL below.
            strName = txtToLocation.Text & "\" & TodayFolder & "_" & connCatelog
            strSQL = ""
            ' Doubling ] and ' keeps the catalog and path inside the bracketed identifier and the
            ' quoted literal; the SQL Server instance, not this program, writes to that path.
            strSQL = strSQL & "Backup Database [" & connCatelog.Replace("]", "]]") & "] To Disk = '" & strName.Replace("'", "''") & ".bak'"

            ExecuteSQL(strSQL, "")
        Catch ex
            Call Alert(ex.Message, "1")
            Exit Sub
        End Try
        Call Alert("Backup Successful", "1")
    End Sub

    Private Function CheckDir() As Boolean
        Dim blnReturn As Boolean = False
        ' Slashes are removed from the culture's date-and-time text, and only its first eight
        ' characters are kept.
        TodayFolder = Replace(Now.Date.ToString, "/", "").Substring(0, 8)

        If txtToLocation.Text = "" Then
            Alert("Please Select Location", "1")
            Return blnReturn
        End If

        ' The backslash is appended to match how the file path is joined in BackupAction.
        If System.IO.Directory.Exists(txtToLocation.Text & "\") = False Then
            Alert("Folder Not Exists", "1")
        Else
            blnReturn = True
        End If

        Return blnReturn
    End Function

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Call Restore()
    End Sub
    Private Sub Restore()

        Dim ex As Exception
        Dim Ofd As New OpenFileDialog
        Dim strFileName As String
        Dim strSQL As String
        Dim intN As Integer

        strFileName = ""

        Try
            With Ofd
                ' Cancelling the dialog leaves the name empty, which ends the restore just below.
                .FileName = strFileName
                .Filter = "BAK files|*.BAK"

                If .ShowDialog() = DialogResult.OK Then
                    strFileName = .FileName
                End If

            End With
        Catch ex
            Call Alert(ex.Message, "1")
            Exit Sub
        End Try

        If strFileName = "" Then
            Exit Sub
        End If

        Dim dsDatabase As DataSet
        ' Sessions are listed before the catalog switch; spids from 51 are user sessions, and only
        ' those on the database being restored are ended, whatever their login.
        dsDatabase = GetDataSet("SELECT SPID FROM master.dbo.sysprocesses Where spid >= 51 and dbid = db_id('" & RpStr(txtDatabaseName.Text) & "')")

        ' The catalog is saved so every failure path can switch back to it.
        Dim strCatelog As String = connCatelog
        ' Master is used so this program's own connection does not hold the database being
        ' restored.
        connCatelog = "Master"
        RefreshStrConn()

        ' The first failed kill aborts before any restore is attempted, and the program goes back
        ' to its own database.
        For intN = 0 To dsDatabase.Tables(0).Rows.Count - 1
            Try
                ExecuteSQL("Kill " & dsDatabase.Tables(0).Rows(intN)("SPID"), "")
            Catch ex
                Call Alert(ex.Message, "1")
                connCatelog = strCatelog
                RefreshStrConn()
                Exit Sub
            End Try
        Next

        strSQL = ""

        Try
            strSQL = ""
            ' WITH REPLACE overwrites the existing database even if the backup came from another
            ' database.
            strSQL = strSQL & " Restore Database [" & txtDatabaseName.Text.Replace("]", "]]") & "] From Disk = '" & strFileName.Replace("'", "''") & "' WITH REPLACE"
            ExecuteSQL(strSQL, "")
        Catch ex
            Call Alert(ex.Message, "1")
            connCatelog = strCatelog
            RefreshStrConn()
            Exit Sub
        End Try
        Call Alert("Backup Successful, System Will Automatically Exit", "1")

        ' On success the connection is still on Master, so the program quits instead of switching
        ' back.
        Application.Exit()

    End Sub

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The restore targets whatever is in this box, which starts as the current catalog but can
        ' be edited.
        txtDatabaseName.Text = connCatelog
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub KeyEvent_FunctionKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyDown reaches the form from focused child controls only when the form's KeyPreview is
        ' on.
        If e.KeyCode = Keys.Escape Then
            Call Me.Close()
        End If
    End Sub

End Class
