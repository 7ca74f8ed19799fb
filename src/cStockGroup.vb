''' <summary>
''' Keeps one stock group as string fields and loads, adds, changes and removes it in the StockGroup
''' table by its id. InsertRecord and UpdateRecord both go through RecordIsValid, and only the "add"
''' path also asks RecordIsExist whether the code is taken. The constructor runs ClearRecord, so
''' every field starts as "" and can be trimmed or compared without a Nothing check.
''' </summary>
Public Class cStockGroup
    Dim strSQL As String
    Public StockGroupId As String
    Public StockGroupCode As String
    Public StockGroupDesc As String
    Public StockGroupDesc1 As String
    Public StockGroupIsValid As String
    Public StockGroupCreateBy As String
    Public StockGroupCreateDate As String
    Public StockGroupLastUpdateBy As String
    Public StockGroupLastUpdateDate As String

    Public Sub New()
        ClearRecord()
    End Sub

    Public Sub ClearRecord()
        StockGroupId = ""
        StockGroupCode = ""
        StockGroupDesc = ""
        StockGroupDesc1 = ""
        StockGroupIsValid = ""
        StockGroupCreateBy = ""
        StockGroupCreateDate = ""
        StockGroupLastUpdateBy = ""
        StockGroupLastUpdateDate = ""
    End Sub

    ''' <summary>
    ''' Blank checks use Trim, so a code of spaces fails as blank. The duplicate lookup runs only
    ''' for "add" and happens last, so it is skipped when a blank check has already failed.
    ''' </summary>
    Public Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If Trim(StockGroupCode) = "" Then
            Alert("Group Code can't be blank!", "1")
            Exit Function
        End If
        If Trim(StockGroupDesc) = "" Then
            Alert("Group Description can't be blank!", "1")
            Exit Function
        End If
        If strState = "add" Then
            If RecordIsExist(StockGroupCode) = True Then
                Alert("Group Code Duplicated!", "1")
                Exit Function
            End If
        End If
        RecordIsValid = True
    End Function

    Public Function InsertRecord(ByRef strNewId As String) As Boolean
        InsertRecord = False
        If RecordIsValid("add") = False Then
            Exit Function
        End If

        strSQL = ""
        strSQL = strSQL + " Insert Into StockGroup("
        strSQL = strSQL + " StockGroupCode, StockGroupDesc, StockGroupDesc1, StockGroupIsValid"
        strSQL = strSQL + ", StockGroupCreateBy, StockGroupCreateDate, StockGroupLastUpdateBy, StockGroupLastUpdateDate"
        strSQL = strSQL + ")values(?, ?, ?, ?, ?, GetDate(), ?, GetDate())"
        ' Placeholder order is code, description, second description, validity flag, then the user
        ' twice for CreateBy and LastUpdateBy; GetDate() fills both date columns.
        Call ExecuteSQL(strSQL, strNewId, StockGroupCode, StockGroupDesc, StockGroupDesc1, StockGroupIsValid, UserLoginName, UserLoginName)

        InsertRecord = True

    End Function

    Public Function UpdateRecord(ByVal strParentId As String) As Boolean
        UpdateRecord = False

        If RecordIsValid("edit") = False Then
            Exit Function
        End If

        strSQL = ""
        strSQL = strSQL + "Update StockGroup Set "
        ' The group code is absent from the Set list, so an edit keeps the stored code whatever
        ' StockGroupCode holds, and no duplicate can arise from an update.
        strSQL = strSQL + "StockGroupDesc = ?, StockGroupDesc1 = ?, StockGroupIsValid = ?"
        strSQL = strSQL + ", StockGroupLastUpdateBy = ?, StockGroupLastUpdateDate = GetDate() "
        strSQL = strSQL + " Where StockGroupId = ?"
        Call ExecuteSQL(strSQL, "", StockGroupDesc, StockGroupDesc1, StockGroupIsValid, UserLoginName, strParentId)

        UpdateRecord = True

    End Function

    ''' <summary>
    ''' Any row with this exact code makes the result True. The reader is closed and released before
    ''' returning.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        RecordIsExist = False
        dtrTemp = GetDataReader("Select StockGroupCode From StockGroup Where StockGroupCode = ?", strParentCode)
        If dtrTemp.Read() = True Then
            RecordIsExist = True
        End If
        dtrTemp.Close()
        dtrTemp = Nothing
    End Function

    ''' <summary>
    ''' Starts from a cleared record, so False also means every field is "". On a hit, columns are
    ''' copied with "" appended, which turns DBNull into "".
    ''' </summary>
    Public Function FetchById(ByVal strParentId As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        FetchById = False
        Call ClearRecord()
        dtrTemp = GetDataReader("Select * from StockGroup Where StockGroupId = ?", strParentId)
        If dtrTemp.Read Then
            StockGroupId = dtrTemp("StockGroupId") & ""
            StockGroupCode = dtrTemp("StockGroupCode") & ""
            StockGroupDesc = dtrTemp("StockGroupDesc") & ""
            StockGroupDesc1 = dtrTemp("StockGroupDesc1") & ""
            StockGroupIsValid = dtrTemp("StockGroupIsValid") & ""
            'Core Field
            StockGroupCreateBy = dtrTemp("StockGroupCreateBy") & ""
            StockGroupCreateDate = dtrTemp("StockGroupCreateDate") & ""
            StockGroupLastUpdateBy = dtrTemp("StockGroupLastUpdateBy") & ""
            StockGroupLastUpdateDate = dtrTemp("StockGroupLastUpdateDate") & ""
            FetchById = True
        End If
        dtrTemp.Close()
    End Function

    ''' <summary>
    ''' Failures are caught and turned into False. Removing an id with no matching row still counts
    ''' as success.
    ''' </summary>
    Public Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            Call ExecuteSQL("Delete from StockGroup Where StockGroupId = ?", "", strParentID)
        Catch ex As Exception
            Exit Function
        End Try
        DeleteRecord = True
    End Function

End Class
