' Gathers shared helpers for the forms: reading database settings from Config.xml, querying,
' formatting numbers and dates, issuing running numbers, and reading or writing text files.
' GetConnValue has to succeed first, because it fills DataHandler's connection fields and calls
' RefreshStrConn, and every query here goes through that connection string. LoadDataToDGV,
' GetServerDate and GetRunningNo call DataHandler's OpenConn, ExecuteScalar, GetDataReader and
' ExecuteSQL, and share its module fields con, myAdapter and DR. The AL lists get one entry per
' Config.xml row in the same order, so a single index picks the matching server, catalog, user,
' password, counter code and tag.
Imports System.Data.OleDb
Imports vb = Microsoft.VisualBasic

Partial Module SystemFunction

    Public ALDataSource As New ArrayList
    Public ALCatelog As New ArrayList
    Public ALID As New ArrayList
    Public ALPassword As New ArrayList
    Public ALCounterCode As New ArrayList
    Public ALDBTag As New ArrayList

        '//////////////
        'Alert Form
        '///////////////////
        Public Function Alert(ByVal TmpStr As String, ByVal Type As String) As Boolean
            ' The form is shown modally, and its ReturnValue is read after it closes. Type and
            ' tmpStr are set before ShowDialog so they are in place before the form appears.
            Dim tmpF As New frmAlert
            With tmpF
                .Type = Type
                .tmpStr = TmpStr
                .ShowDialog()
                Alert = .ReturnValue
            End With
        End Function

        '//////////////////////////////////
        '//// Load Master Data To DataGridView
        '//////////////////////////////////////
        Public Function LoadDataToDGV(ByVal strQuery As String) As DataTable
            Dim myDs As New DataSet
            Call OpenConn()
            ' Fill runs on the shared con opened by OpenConn, and only the first result set is
            ' returned. CloseConn then closes con and sets it to Nothing.
            myAdapter = New OleDbDataAdapter(strQuery, con)
            myAdapter.Fill(myDs)
            LoadDataToDGV = myDs.Tables(0)
            Call CloseConn()
        End Function

        '/////////////////////
        'Get Server Date
        '////////////////////////

        Public Function GetServerDate() As String
            ' Getdate() runs on SQL Server. The returned value becomes a String through the
            ' function's return type, so its text follows the current culture.
            GetServerDate = ExecuteScalar("Select Getdate()")
        End Function

        '/////////////////
        'Replace String
        '////////////////////
        Public Function RpStr(ByVal Value As String) As String
            'Replace ' to ''
            RpStr = String.Format("{0}", Value.Replace("'", "''"))
        End Function

        '/// standard data format
        Public Function StdNum(ByVal TmpStr As String, ByVal DecPlace As Integer) As String

            ' Builds one "0" per decimal place into a custom format. For example, "3.14159" with 2
            ' gives the format {0:0.00} and returns "3.14", while text that is not numeric is
            ' formatted as 0, giving "0.00". The decimal separator follows the current culture.
            Dim DecStr As String = ""
            If DecPlace > 0 Then
                For I As Integer = 0 To DecPlace - 1
                    DecStr = DecStr + "0"
                Next
            End If
            If Not IsNumeric(TmpStr) Then TmpStr = "0"
            TmpStr = String.Format("{0:0." & DecStr & "}", CDbl(TmpStr))
            Return TmpStr

        End Function

        '/////////////////////
        'Standard Date
        '/////////////////////////
        Function StdDate(ByVal strDate As String, Optional ByVal IsDateTime As Boolean = False) As String
            ' Returns the word "false" rather than an empty string when strDate cannot be parsed.
            ' Parsing by IsDate and CDate follows the current culture, but the output is always
            ' day first.
            If IsDate(strDate) = True Then
                If IsDateTime = True Then
                    StdDate = vb.Format(CDate(strDate), "dd/MM/yyyy HH:mm:ss")
                Else
                    StdDate = vb.Format(CDate(strDate), "dd/MM/yyyy")
                End If
            Else
                StdDate = "false"
            End If
        End Function

        '//////////////////
        '// get screen size
        '//////////////////////
        Public Sub GetScreenSize()

            ' Bounds is the full primary screen, including any area the taskbar covers.
            ScreenX = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
            ScreenY = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

        End Sub

        '/////////////////////
        'Get Connection value
        '/////////////////////////
        Public Function GetConnValue() As Boolean
            ' Row 0 of Config.xml is the active database, and every row is appended to the AL
            ' lists. A second call appends the rows again. After the error message the function
            ' returns False.
            GetConnValue = False
            Try
                Dim tmpDs As New DataSet
                With tmpDs
                    ' ReadXml infers the table from the XML. A missing column or a file with no
                    ' rows makes the lookups below throw, which lands in the Catch and returns
                    ' False.
                    .ReadXml(Application.StartupPath + "\Config.xml")
                    For I As Integer = 0 To .Tables(0).Rows.Count - 1
                        ALDataSource.Add(.Tables(0).Rows(I)("DBServer"))
                        ALCatelog.Add(.Tables(0).Rows(I)("DBName"))
                        ALID.Add(.Tables(0).Rows(I)("DBUser"))
                        ALPassword.Add(.Tables(0).Rows(I)("DBPass"))
                        ALCounterCode.Add(.Tables(0).Rows(I)("CounterCode"))
                        ALDBTag.Add(.Tables(0).Rows(I)("DBTag"))
                    Next

                    ' Only row 0 feeds the active connection fields; the other rows are kept only
                    ' in the AL lists.
                    connDataSource = .Tables(0).Rows(0)("DBServer")
                    connCatelog = .Tables(0).Rows(0)("DBName")
                    connID = .Tables(0).Rows(0)("DBUser")
                    connPassword = .Tables(0).Rows(0)("DBPass")
                    CounterCode = .Tables(0).Rows(0)("CounterCode")
                End With
                Dim olecon As New Data.OleDb.OleDbConnection
                ' The same string that RefreshStrConn builds is opened and closed here as a test.
                ' On failure the Catch exits before RefreshStrConn, so strConnection keeps its
                ' previous value.
                olecon = New OleDbConnection("Provider=SQLOLEDB;Data Source=" + connDataSource + ";Persist Security Info=True;Password=" + connPassword + ";User ID=" + connID + ";Initial Catalog=" + connCatelog + ";Current Language=British")
                olecon.Open()
                olecon.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
            Call RefreshStrConn()
            GetConnValue = True
        End Function

        '//////////////////
        'Get runningNo
        '/////////////
        Public Function GetRunningNo(ByVal strType As String, ByVal strDate As String) As String
            Dim RunId As String = "-1"
            Dim m_Day As String
            Dim m_Month As String
            Dim m_Year As String
            Dim RunningId As String
            Dim InDate As Date
            ' strDate must parse as a date, or CDate throws before any query runs.
            InDate = CDate(strDate)
            Dim strSQL As String
            Dim strNewId As String
            Dim RunningType As Integer
            Dim strRunningFormat As String

            '// if is true , running no will be reset every year
            RunningType = 0
            strRunningFormat = "999999"

            '/// PO Reset [Special]
            If RunningType = 1 And strType = "PO" Then      '//Check if Reset

                m_Day = CStr(InDate.Day)
                m_Month = vb.Format(InDate, "MM")
                m_Year = vb.Format(InDate, "yy")
                '//// Get Current Running no From DB
                strSQL = ""
                strSQL = strSQL + " SELECT RunningID,RunningLastNo FROM RunningTable Where RunningType = '" + RpStr(strType) + "'"
                If strRunningFormat.Contains("D") Then
                    strSQL = strSQL + " AND RunningDay = '" + m_Day + "'' AND RunningMonth = '" + m_Month + "' AND RunningYear = '" + m_Year + "'"
                ElseIf strRunningFormat.Contains("M") Then
                    m_Day = "-1"
                    strSQL = strSQL + " AND RunningDay = '-1' AND RunningMonth = '" + m_Month + "' AND RunningYear = '" + m_Year + "'"
                ElseIf strRunningFormat.Contains("YY") Then
                    m_Day = "-1"
                    m_Month = "-1"
                    strSQL = strSQL + "  AND RunningDay = '-1' AND RunningMonth = '-1' AND RunningYear = '" + m_Year + "'"
                End If
                DR = GetDataReader(strSQL)
                If DR.HasRows Then
                    DR.Read()
                    RunId = DR("RunningLastNo") + 1
                    RunningId = DR("RunningID")
                    DR.Close()
                    '//// Renew Running No already
                    strSQL = "Update RunningTable Set RunningLastNo = RunningLastNo + 1 , RunningLastUpdateDate = GetDate() Where RunningID  = '" + RpStr(RunningId) + "'"
                    strNewId = ""
                    Call ExecuteSQL(strSQL, strNewId)
                Else    '//No Running ,Insert One
                    strSQL = "Insert Into RunningTable(RunningType,RunningLastNo, RunningLastUpdateDate,RunningDay,RunningMonth,RunningYear)values('" + RpStr(strType) + "',1, GetDate(),'" + m_Day + "','" + m_Month + "','" + m_Year + "')"
                    strNewId = ""
                    Call ExecuteSQL(strSQL, strNewId)
                    RunId = 1
                End If
            Else '//// Normal
                ' The normal counter is the RunningTable row of this type whose day, month and
                ' year are all "-1". RpStr doubles any quote in strType so it stays inside the SQL
                ' literal. If RunningLastNo is 41, "42" is returned.
                DR = GetDataReader("Select RunningID,RunningLastNo from RunningTable Where RunningType = '" + RpStr(strType) + "' AND RunningDay = '-1' AND RunningMonth = '-1' AND RunningYear = '-1'")
                If DR.HasRows = True Then
                    DR.Read()
                    RunId = DR("RunningLastNo") + 1
                    RunningId = DR("RunningID")
                    ' GetDataReader opened the reader with CloseConnection, so closing it here
                    ' also closes its connection before ExecuteSQL opens its own.
                    DR.Close()
                    '//// Renew Running No already
                    strSQL = "Update RunningTable Set RunningLastNo = RunningLastNo + 1 , RunningLastUpdateDate = GetDate() Where RunningID  = '" + RpStr(RunningId) + "'"
                    strNewId = ""
                    Call ExecuteSQL(strSQL, strNewId)
                    '//No Running ,Insert One
                Else
                    ' Without a matching row, RunId stays "-1" and no row is created.
                    MsgBox("No Running Group")
                End If
            End If
            Return RunId
        End Function

        '//////////////////
        'import function
        '////////////
        Public Function ReadText(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
            ' Failures do not throw: an empty string is returned and the message goes to the ByRef
            ' ErrInfo. ErrInfo is the only way for a caller to tell an empty file from a failed
            ' read.
            Dim TmpStr As String = ""
            Try
                Dim sr As System.IO.StreamReader
                sr = New System.IO.StreamReader(FullPath)
                Dim A As String = sr.ReadToEnd()
                sr.Close()
                TmpStr = A
            Catch ex As Exception
                ErrInfo = ex.Message
            End Try
            Return TmpStr
        End Function

        '//////////////////
        'export function
        '////////////
        Public Function WriteText(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
            ' Returns True only after the text has been written and the writer closed.
            ' StreamWriter creates the file or overwrites an existing one, writing UTF-8.
            WriteText = False

            Try
                Dim sw As System.IO.StreamWriter
                sw = New System.IO.StreamWriter(FullPath)
                sw.Write(strData)
                sw.Close()
                WriteText = True

            Catch ex As Exception
                ErrInfo = ex.Message
            End Try
        End Function

End Module
