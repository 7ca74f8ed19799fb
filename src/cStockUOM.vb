Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Public Class cStockUOM

    ''' <summary>
    ''' Holds the shared query text. RecordIsValid overwrites it through RecordIsExist, so
    ''' InsertRecord resets it to "" before building.
    ''' </summary>
    Dim strSQL As String     'The SQL statement
    Public StockUOMId As String = ""
    Public StockUOMStockCode As String = ""
    Public StockUOMCode As String = ""
    Public StockUOMRate As String = ""
    Public StockUOMCostPrice As String = ""
    Public StockUOMPrice As String = ""
    Public StockUOMMinSellPrice As String = ""
    Public StockUOMRemark1 As String = ""
    Public StockUOMCreateBy As String = ""
    Public StockUOMCreateDate As String = ""
    Public StockUOMLastUpdateBy As String = ""
    Public StocKUOMLastUpdateDate As String = ""


    ''' <summary>
    ''' Blanks every field. LoadInfor calls it first, so a failed lookup leaves no values from the
    ''' previous record.
    ''' </summary>
    Sub ClearRecord()

        StockUOMId = ""
        StockUOMStockCode = ""
        StockUOMCode = ""
        StockUOMRate = ""
        StockUOMCostPrice = ""
        StockUOMPrice = ""
        StockUOMMinSellPrice = ""
        StockUOMRemark1 = ""
        StockUOMCreateBy = ""
        StockUOMCreateDate = ""
        StockUOMLastUpdateBy = ""
        StocKUOMLastUpdateDate = ""

    End Sub
    ''' <summary>
    ''' Requires both the stock code and the unit code after trimming. Only the state "add" checks
    ''' for duplicates, and a duplicate means the same pair of codes. For example, one stock may
    ''' hold both "CTN" and "PCS" rows, but a second "CTN" row for that stock is refused.
    ''' </summary>
    Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If VB.Trim(StockUOMStockCode) = "" Or VB.Trim(StockUOMCode) = "" Then
            SystemFunction.Alert("Code can't be blank!", "1")
        ElseIf strState = "add" Then
            If RecordIsExist(StockUOMStockCode, StockUOMCode) = True Then
                SystemFunction.Alert("Code Duplicated!", "1")
                Exit Function
            Else
                RecordIsValid = True
            End If
        Else
            RecordIsValid = True
        End If

    End Function
    ''' <summary>
    ''' Validates as "add" and inserts one row. Creator and updater are both the logged-in user, and
    ''' both dates come from the server's GetDate(). strNewId is passed by reference to ExecuteSQL,
    ''' but unlike cStockMaster it is not copied to StockUOMId.
    ''' </summary>
    Function InsertRecord(ByRef strNewId As String) As Boolean
        InsertRecord = False
        If RecordIsValid("add") = False Then Exit Function

        strSQL = ""
        strSQL = strSQL & " Insert Into StockUOM("
        strSQL = strSQL & " StockUOMStockCode"
        strSQL = strSQL & ", StockUOMCode"
        strSQL = strSQL & ", StockUOMRate"
        strSQL = strSQL & ", StockUOMCostPrice"
        strSQL = strSQL & ", StockUOMPrice"
        strSQL = strSQL & ", StockUOMMinSellPrice"
        strSQL = strSQL & ", StockUOMRemark1"
        strSQL = strSQL & ", StockUOMCreateBy"
        strSQL = strSQL & ", StockUOMCreateDate"
        strSQL = strSQL & ", StockUOMLastUpdateBy"
        strSQL = strSQL & ", StocKUOMLastUpdateDate"
        strSQL = strSQL & ")values("
        strSQL = strSQL & " '" & SystemFunction.RpStr(StockUOMStockCode) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOMCode) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOMRate) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOMCostPrice) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOMPrice) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOMMinSellPrice) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOMRemark1) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(LoadingAPI.UserLoginName) & "'"
        strSQL = strSQL & ", GetDate()"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(LoadingAPI.UserLoginName) & "'"
        strSQL = strSQL & ", GetDate()"
        strSQL = strSQL & ")"

        DataHandler.ExecuteSQL(strSQL, strNewId)
        ' Returns True once ExecuteSQL returns; the inserted row is not read back.
        InsertRecord = True
    End Function
    ''' <summary>
    ''' Validates as "edit", so only blank codes are refused, then rewrites the editable columns.
    ''' The create fields are left as they are.
    ''' </summary>
    Function UpdateRecord(ByVal strParentId As String) As Boolean

        UpdateRecord = False
        If RecordIsValid("edit") = False Then Exit Function

        strSQL = ""
        strSQL = strSQL & " UPDATE StockUOM SET"
        strSQL = strSQL & " StockUOMStockCode = '" & SystemFunction.RpStr(StockUOMStockCode) & "'"
        strSQL = strSQL & ", StockUOMCode = '" & SystemFunction.RpStr(StockUOMCode) & "'"
        strSQL = strSQL & ", StockUOMRate = '" & SystemFunction.RpStr(StockUOMRate) & "'"
        strSQL = strSQL & ", StockUOMCostPrice = '" & SystemFunction.RpStr(StockUOMCostPrice) & "'"
        strSQL = strSQL & ", StockUOMPrice = '" & SystemFunction.RpStr(StockUOMPrice) & "'"
        strSQL = strSQL & ", StockUOMMinSellPrice = '" & SystemFunction.RpStr(StockUOMMinSellPrice) & "'"
        strSQL = strSQL & ", StockUOMRemark1 = '" & SystemFunction.RpStr(StockUOMRemark1) & "'"
        strSQL = strSQL & ", StockUOMLastUpdateBy = '" & SystemFunction.RpStr(LoadingAPI.UserLoginName) & "' "
        ' The update time comes from the database server's clock via GetDate().
        strSQL = strSQL & ", StocKUOMLastUpdateDate = GetDate() "
        ' The row is chosen by the StockUOMId field, so that field must hold the target id before
        ' this is called, usually from a fetch.
        strSQL = strSQL & "  Where StockUOMId = '" & SystemFunction.RpStr(StockUOMId) & "'"

        DataHandler.ExecuteSQL(strSQL, "")
        ' Returns True after ExecuteSQL returns, whether or not a row matched the id.
        UpdateRecord = True
    End Function
    ''' <summary>
    ''' Returns True when a row already has this exact pair of stock code and unit code.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String, ByVal strParentCode2 As String) As Boolean

        Dim RS As OleDbDataReader 'Set a recordset
        RecordIsExist = False
        strSQL = ""
        strSQL = strSQL & "Select StockUOMStockCode From StockUOM "
        strSQL = strSQL & "Where StockUOMStockCode = '" & SystemFunction.RpStr(strParentCode) & "' AND StockUOMCode = '" & SystemFunction.RpStr(strParentCode2) & "'"

        RS = DataHandler.GetDataReader(strSQL)
        If RS.Read() Then
            RecordIsExist = True
        End If
        RS.Close() 'Close the recordset
        RS = Nothing 'Set recordset to nothing
    End Function
    ''' <summary>
    ''' Loads the row with this id. A False result leaves all fields cleared.
    ''' </summary>
    Function FetchById(ByVal strParentId As String) As Boolean
        FetchById = False
        strSQL = ""
        strSQL = "Select * from StockUOM Where StockUOMId = '" & SystemFunction.RpStr(strParentId) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        Else
            FetchById = True
        End If
    End Function
    ''' <summary>
    ''' Matches only the unit code, so when several stocks share it, the first row the reader
    ''' returns is loaded.
    ''' </summary>
    Function FetchByCode(ByVal strParentCode As String) As Boolean
        FetchByCode = False
        strSQL = ""
        strSQL = "Select * from StockUOM Where StockUOMCode = '" & SystemFunction.RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        Else
            FetchByCode = True
        End If
    End Function
    ''' <summary>
    ''' Copies the first row of the query into the fields. Appending "" turns a database null into
    ''' "". The reader is closed on both paths.
    ''' </summary>
    Function LoadInfor(ByVal strQuery As String) As Boolean
        Dim RS As OleDbDataReader 'Set a recordset
        LoadInfor = False

        ClearRecord() 'Clear Variables 
        RS = DataHandler.GetDataReader(strQuery)

        If RS.Read() Then

            StockUOMId = RS("StockUOMId") & ""
            StockUOMStockCode = RS("StockUOMStockCode") & ""
            StockUOMCode = RS("StockUOMCode") & ""
            StockUOMRate = RS("StockUOMRate") & ""
            StockUOMCostPrice = RS("StockUOMCostPrice") & ""
            StockUOMPrice = RS("StockUOMPrice") & ""
            StockUOMMinSellPrice = RS("StockUOMMinSellPrice") & ""
            StockUOMRemark1 = RS("StockUOMRemark1") & ""
            StockUOMCreateBy = RS("StockUOMCreateBy") & ""
            StockUOMCreateDate = RS("StockUOMCreateDate") & ""
            StockUOMLastUpdateBy = RS("StockUOMLastUpdateBy") & ""
            StocKUOMLastUpdateDate = RS("StocKUOMLastUpdateDate") & ""
            LoadInfor = True
        Else
            LoadInfor = False
        End If
        RS.Close()

    End Function
    ''' <summary>
    ''' Returns False only when ExecuteSQL throws. True does not show that a row with this id
    ''' existed.
    ''' </summary>
    Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            strSQL = ""
            strSQL = strSQL & "Delete from StockUOM Where StockUOMId = '" & SystemFunction.RpStr(strParentID) & "' "
            DataHandler.ExecuteSQL(strSQL, "")
        Catch ex As Exception
            Exit Function
        End Try

        DeleteRecord = True
    End Function

End Class
