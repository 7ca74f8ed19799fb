''' <summary>
''' Holds one stock category as string fields and reads and writes it in the StockCategory table by
''' its id. Callers set the fields and call InsertRecord or UpdateRecord, both of which run
''' RecordIsValid first. On "add", validation also queries the table through RecordIsExist, so a
''' code already in use is refused. The constructor clears every field, so a new object starts with
''' "" rather than Nothing.
''' </summary>
Public Class cStockCategory
    Dim strSQL As String
    Public StockCategoryId As String
    Public StockCategoryCode As String
    Public StockCategoryDesc As String
    Public StockCategoryDesc1 As String
    Public StockCategoryIsValid As String
    Public StockCategoryCreateBy As String
    Public StockCategoryCreateDate As String
    Public StockCategoryLastUpdateBy As String
    Public StockCategoryLastUpdateDate As String

    Public Sub New()
        ClearRecord()
    End Sub

    Public Sub ClearRecord()
        StockCategoryId = ""
        StockCategoryCode = ""
        StockCategoryDesc = ""
        StockCategoryDesc1 = ""
        StockCategoryIsValid = ""
        StockCategoryCreateBy = ""
        StockCategoryCreateDate = ""
        StockCategoryLastUpdateBy = ""
        StockCategoryLastUpdateDate = ""
    End Sub

    ''' <summary>
    ''' Checks in order that the code and the description are not blank after Trim, then, only when
    ''' strState is "add", that the code is not already stored. The first failure alerts the user
    ''' and returns False. An edit skips the duplicate check, which is consistent because
    ''' UpdateRecord never writes the code.
    ''' </summary>
    Public Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If Trim(StockCategoryCode) = "" Then
            Alert("Category Code can't be blank!", "1")
            Exit Function
        End If
        If Trim(StockCategoryDesc) = "" Then
            Alert("Category Description can't be blank!", "1")
            Exit Function
        End If
        If strState = "add" Then
            If RecordIsExist(StockCategoryCode) = True Then
                Alert("Category Code Duplicated!", "1")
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
        strSQL = strSQL + " Insert Into StockCategory("
        strSQL = strSQL + " StockCategoryCode, StockCategoryDesc, StockCategoryDesc1, StockCategoryIsValid"
        strSQL = strSQL + ", StockCategoryCreateBy, StockCategoryCreateDate, StockCategoryLastUpdateBy, StockCategoryLastUpdateDate"
        ' The four placeholders take the code, both descriptions and the validity flag. CreateBy
        ' and LastUpdateBy both get UserLoginName, and both dates come from GetDate(). True is
        ' returned once validation passed and ExecuteSQL came back without an exception.
        strSQL = strSQL + ")values(?, ?, ?, ?, ?, GetDate(), ?, GetDate())"
        Call ExecuteSQL(strSQL, strNewId, StockCategoryCode, StockCategoryDesc, StockCategoryDesc1, StockCategoryIsValid, UserLoginName, UserLoginName)

        InsertRecord = True

    End Function

    Public Function UpdateRecord(ByVal strParentId As String) As Boolean
        UpdateRecord = False

        If RecordIsValid("edit") = False Then
            Exit Function
        End If

        strSQL = ""
        strSQL = strSQL + "Update StockCategory Set "
        ' StockCategoryCode is not in the Set list, so an update cannot change the code; this is
        ' why RecordIsValid needs no duplicate check on "edit".
        strSQL = strSQL + "StockCategoryDesc = ?, StockCategoryDesc1 = ?, StockCategoryIsValid = ?"
        strSQL = strSQL + ", StockCategoryLastUpdateBy = ?, StockCategoryLastUpdateDate = GetDate() "
        strSQL = strSQL + " Where StockCategoryId = ?"
        Call ExecuteSQL(strSQL, "", StockCategoryDesc, StockCategoryDesc1, StockCategoryIsValid, UserLoginName, strParentId)

        UpdateRecord = True

    End Function

    ''' <summary>
    ''' True as soon as one row carries exactly this code. The reader is closed before returning, so
    ''' it is not left open while the insert runs.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        RecordIsExist = False
        dtrTemp = GetDataReader("Select StockCategoryCode From StockCategory Where StockCategoryCode = ?", strParentCode)
        If dtrTemp.Read() = True Then
            RecordIsExist = True
        End If
        dtrTemp.Close()
        dtrTemp = Nothing
    End Function

    ''' <summary>
    ''' Clears first, so a miss returns False with an empty record. On a hit, each column is copied
    ''' with "" appended, so a DBNull column arrives as "" rather than raising.
    ''' </summary>
    Public Function FetchById(ByVal strParentId As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        FetchById = False
        Call ClearRecord()
        dtrTemp = GetDataReader("Select * from StockCategory Where StockCategoryId = ?", strParentId)
        If dtrTemp.Read Then
            StockCategoryId = dtrTemp("StockCategoryId") & ""
            StockCategoryCode = dtrTemp("StockCategoryCode") & ""
            StockCategoryDesc = dtrTemp("StockCategoryDesc") & ""
            StockCategoryDesc1 = dtrTemp("StockCategoryDesc1") & ""
            StockCategoryIsValid = dtrTemp("StockCategoryIsValid") & ""
            'Core Field
            StockCategoryCreateBy = dtrTemp("StockCategoryCreateBy") & ""
            StockCategoryCreateDate = dtrTemp("StockCategoryCreateDate") & ""
            StockCategoryLastUpdateBy = dtrTemp("StockCategoryLastUpdateBy") & ""
            StockCategoryLastUpdateDate = dtrTemp("StockCategoryLastUpdateDate") & ""
            FetchById = True
        End If
        dtrTemp.Close()
    End Function

    ''' <summary>
    ''' An exception from the delete is caught and reported as False. An id that matches no row
    ''' still returns True.
    ''' </summary>
    Public Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            Call ExecuteSQL("Delete from StockCategory Where StockCategoryId = ?", "", strParentID)
        Catch ex As Exception
            Exit Function
        End Try
        DeleteRecord = True
    End Function

End Class
