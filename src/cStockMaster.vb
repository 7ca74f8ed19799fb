Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Public Class cStockMaster

    ''' <summary>
    ''' Shared by every method that builds a query. Each builder resets it to "" after its nested
    ''' calls, because RecordIsValid and RecordIsExist overwrite it too.
    ''' </summary>
    Dim strSQL As String     'The SQL statement
    Public StockId As String = ""
    Public StockCode As String = ""
    Public StockDesc As String = ""
    Public StockDesc1 As String = ""
    Public StockGroup As String = ""
    Public StockCategory As String = ""
    Public StockBarcode As String = ""
    Public StockUOM As String = ""
    Public StockUnitPrice As String = ""
    Public StockLastUnitPrice As String = ""
    Public StockLastUnitPriceDate As String = ""
    Public StockLastUnitPricePONo As String = ""
    Public StockLength As String = ""
    Public StockWidth As String = ""
    Public StockHeight As String = ""
    Public StockWeight As String = ""
    Public StockM3 As String = ""
    Public StockQtyInCtn As String = ""
    ''' <summary>
    ''' Holds the path of a picture file on disk to upload, not image data. UpdateRecord treats the
    ''' literal "ISEMPTY" as no picture to send. LoadInfor never fills it, so after a fetch it stays
    ''' "".
    ''' </summary>
    Public StockImage As String = ""
    Public StockRemark1 As String = ""
    Public StockRemark2 As String = ""
    Public StockIsValid As String = ""
    Public StockCreateBy As String = ""
    Public StockCreateDate As String = ""
    Public StockLastUpdateBy As String = ""
    Public StockLastUpdateDate As String = ""
    ''' <summary>
    ''' Holds the picture bytes that LoadInfor reads back from the StockImage column. It stays
    ''' Nothing when that column is null.
    ''' </summary>
    Public StockPic As Byte()


    ''' <summary>
    ''' Resets every field to its empty default. LoadInfor calls it first, so a lookup that finds no
    ''' row leaves blanks rather than the previous record's values.
    ''' </summary>
    Sub ClearRecord()
        StockId = ""
        StockCode = ""
        StockDesc = ""
        StockDesc1 = ""
        StockGroup = ""
        StockCategory = ""
        StockBarcode = ""
        StockUOM = ""
        StockUnitPrice = ""
        StockLastUnitPrice = ""
        StockLastUnitPriceDate = ""
        StockLastUnitPricePONo = ""
        StockLength = ""
        StockWidth = ""
        StockHeight = ""
        StockWeight = ""
        StockM3 = ""
        StockQtyInCtn = ""
        StockImage = ""
        StockRemark1 = ""
        StockRemark2 = ""
        StockIsValid = ""
        StockCreateBy = ""
        StockCreateDate = ""
        StockLastUpdateBy = ""
        StockLastUpdateDate = ""
        StockPic = Nothing
    End Sub
    ''' <summary>
    ''' Shows an alert and returns False at the first rule that fails. Code and description are
    ''' trimmed, so "   " counts as blank. Only the state "add" runs the duplicate-code lookup; any
    ''' other state passes once both fields are filled.
    ''' </summary>
    Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If VB.Trim(StockCode) = "" Then
            SystemFunction.Alert("Stock Code can't be blank!", "1")
        ElseIf VB.Trim(StockDesc) = "" Then
            SystemFunction.Alert("Stock Description can't be blank!", "1")
        ElseIf strState = "add" Then
            If RecordIsExist(StockCode) = True Then
                SystemFunction.Alert("Stock Code Duplicated!", "1")
                Exit Function
            Else
                RecordIsValid = True
            End If
        Else
            RecordIsValid = True
        End If

    End Function
    ''' <summary>
    ''' Validates as "add", inserts one StockMaster row from the fields, then uploads the picture
    ''' named by StockImage. StockLastUnitPriceDate is not in the column list, and the picture goes
    ''' in through UpdateImage rather than this statement.
    ''' </summary>
    Function InsertRecord(ByRef strNewId As String) As Boolean
        Dim da As System.IO.FileStream
        Dim dr As System.IO.BinaryReader
        Dim fildat As Byte()

        InsertRecord = False
        If RecordIsValid("add") = False Then Exit Function

        strSQL = ""
        strSQL = strSQL & " Insert Into StockMaster("
        strSQL = strSQL & " StockCode"
        strSQL = strSQL & ", StockDesc"
        strSQL = strSQL & ", StockDesc1"
        strSQL = strSQL & ", StockGroup"
        strSQL = strSQL & ", StockCategory"
        strSQL = strSQL & ", StockBarcode"
        strSQL = strSQL & ", StockUOM"
        strSQL = strSQL & ", StockUnitPrice"
        strSQL = strSQL & ", StockLastUnitPrice"
        strSQL = strSQL & ", StockLastUnitPricePONo"
        strSQL = strSQL & ", StockLength"
        strSQL = strSQL & ", StockWidth"
        strSQL = strSQL & ", StockHeight"
        strSQL = strSQL & ", StockWeight"
        strSQL = strSQL & ", StockM3"
        strSQL = strSQL & ", StockQtyInCtn"
        strSQL = strSQL & ", StockRemark1"
        strSQL = strSQL & ", StockRemark2"
        strSQL = strSQL & ", StockIsValid"
        strSQL = strSQL & ", StockCreateBy"
        strSQL = strSQL & ", StockCreateDate"
        strSQL = strSQL & ", StockLastUpdateBy"
        strSQL = strSQL & ", StockLastUpdateDate"
        strSQL = strSQL & ")values("
        strSQL = strSQL & " '" & SystemFunction.RpStr(StockCode) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockDesc) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockDesc1) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockGroup) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockCategory) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockBarcode) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUOM) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockUnitPrice) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockLastUnitPrice) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockLastUnitPricePONo) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockLength) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockWidth) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockHeight) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockWeight) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockM3) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockQtyInCtn) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockRemark1) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockRemark2) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(StockIsValid) & "'"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(LoadingAPI.UserLoginName) & "'"
        ' GetDate() is evaluated by the database server, so the create and update times come from
        ' its clock, not the client's.
        strSQL = strSQL & ", GetDate()"
        strSQL = strSQL & ", '" & SystemFunction.RpStr(LoadingAPI.UserLoginName) & "'"
        strSQL = strSQL & ", GetDate()"
        strSQL = strSQL & ")"

        ' strNewId is passed by reference to ExecuteSQL, and its value after the call is copied to
        ' StockId. UpdateImage uses StockId as its key, so this step must come before the upload.
        DataHandler.ExecuteSQL(strSQL, strNewId)
        StockId = strNewId
        ' The record is saved; a picture that fails to upload is reported but does not undo it.
        InsertRecord = True

        'do picture upload
        Try
            ' An empty StockImage means no picture was chosen, so only the row is saved.
            If StockImage <> "" Then
                da = New System.IO.FileStream(StockImage, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                dr = New System.IO.BinaryReader(da)
                ' ReDim takes the upper bound, so Length - 1 gives an array of exactly Length
                ' bytes. For example, a 2048-byte file gives indices 0 to 2047.
                ReDim fildat(da.Length - 1)
                dr.Read(fildat, 0, da.Length)
                da.Close()
                UpdateImage(fildat)
            End If
        Catch ex As Exception
            SystemFunction.Alert("Save Picture Failed", "1")
            Exit Function
        End Try

        InsertRecord = True

    End Function
    ''' <summary>
    ''' Writes buffer into the row whose id is StockId, through the sp_UpdatePhoto stored procedure
    ''' on its own connection. StockId must already hold the target row's id.
    ''' </summary>
    Sub UpdateImage(ByRef buffer)

        Dim conn As New OleDbConnection(DataHandler.strConnection)
        conn.Open()
        Dim cmd As New OleDbCommand("sp_UpdatePhoto", conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@ID", SqlDbType.VarChar).Value = StockId
        ' The byte array read from the chosen file is sent as this parameter's value.
        cmd.Parameters.AddWithValue("@StockImage", SqlDbType.Image).Value = buffer
        cmd.ExecuteNonQuery()
        conn.Close()
        conn = Nothing

    End Sub
    ''' <summary>
    ''' Validates as "edit", which checks for blanks only and not for duplicates. It then rewrites
    ''' the editable columns of the row with the given id and uploads a new picture if StockImage
    ''' names one. StockLastUnitPrice and its date and PO number are left out here, because
    ''' UpdateLastPrice maintains them.
    ''' </summary>
    Function UpdateRecord(ByVal strParentId As String) As Boolean
        Dim da As System.IO.FileStream
        Dim dr As System.IO.BinaryReader
        Dim fildat As Byte()

        UpdateRecord = False
        If RecordIsValid("edit") = False Then Exit Function

        strSQL = ""
        strSQL = strSQL & " UPDATE StockMaster SET"
        strSQL = strSQL & " StockCode = '" & SystemFunction.RpStr(StockCode) & "'"
        strSQL = strSQL & ", StockDesc = '" & SystemFunction.RpStr(StockDesc) & "'"
        strSQL = strSQL & ", StockDesc1 = '" & SystemFunction.RpStr(StockDesc1) & "'"
        strSQL = strSQL & ", StockGroup = '" & SystemFunction.RpStr(StockGroup) & "'"
        strSQL = strSQL & ", StockCategory = '" & SystemFunction.RpStr(StockCategory) & "'"
        strSQL = strSQL & ", StockBarcode = '" & SystemFunction.RpStr(StockBarcode) & "'"
        strSQL = strSQL & ", StockUOM = '" & SystemFunction.RpStr(StockUOM) & "'"
        strSQL = strSQL & ", StockUnitPrice = '" & SystemFunction.RpStr(StockUnitPrice) & "'"
        strSQL = strSQL & ", StockLength = '" & SystemFunction.RpStr(StockLength) & "'"
        strSQL = strSQL & ", StockWidth = '" & SystemFunction.RpStr(StockWidth) & "'"
        strSQL = strSQL & ", StockHeight = '" & SystemFunction.RpStr(StockHeight) & "'"
        strSQL = strSQL & ", StockWeight = '" & SystemFunction.RpStr(StockWeight) & "'"
        strSQL = strSQL & ", StockM3 = '" & SystemFunction.RpStr(StockM3) & "'"
        strSQL = strSQL & ", StockQtyInCtn = '" & SystemFunction.RpStr(StockQtyInCtn) & "'"
        strSQL = strSQL & ", StockRemark1 = '" & SystemFunction.RpStr(StockRemark1) & "'"
        strSQL = strSQL & ", StockRemark2 = '" & SystemFunction.RpStr(StockRemark2) & "'"
        strSQL = strSQL & ", StockIsValid = '" & SystemFunction.RpStr(StockIsValid) & "'"
        strSQL = strSQL & ", StockLastUpdateBy = '" & SystemFunction.RpStr(LoadingAPI.UserLoginName) & "' "
        strSQL = strSQL & ", StockLastUpdateDate = GetDate() "
        ' The row is chosen by id, so StockCode itself can be changed by this statement.
        strSQL = strSQL & " Where StockId = '" & SystemFunction.RpStr(strParentId) & "'"

        DataHandler.ExecuteSQL(strSQL, "")

        'upload the chosen picture
        If StockImage <> "" And StockImage <> "ISEMPTY" Then
            Try
                da = New System.IO.FileStream(StockImage, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                dr = New System.IO.BinaryReader(da)
                ReDim fildat(da.Length - 1)
                dr.Read(fildat, 0, da.Length)
                da.Close()
                UpdateImage(fildat)
            Catch ex As Exception
                ' The row update above has already run, so a False result here means only the
                ' picture step failed.
                MsgBox(ex.Message)
                Exit Function
            End Try
        ElseIf StockImage = "ISEMPTY" Then
            '"ISEMPTY" is mean donothing at picture because there is no picture at database and user did not choose picture either 
        End If

        UpdateRecord = True

    End Function
    ''' <summary>
    ''' Returns True when at least one StockMaster row has exactly this code. RecordIsValid uses it
    ''' to block duplicate codes on add.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String) As Boolean
        Dim RS As OleDbDataReader 'Set a recordset
        RecordIsExist = False
        strSQL = ""
        strSQL = strSQL & "Select StockCode From StockMaster "
        strSQL = strSQL & "Where StockCode = '" & SystemFunction.RpStr(strParentCode) & "' "
        RS = DataHandler.GetDataReader(strSQL)
        If RS.Read() Then
            RecordIsExist = True
        End If
        RS.Close() 'Close the recordset
        RS = Nothing 'Set recordset to nothing
    End Function
    ''' <summary>
    ''' Loads the row with this id into the fields. A False result leaves all fields cleared.
    ''' </summary>
    Function FetchById(ByVal strParentId As String) As Boolean
        FetchById = False
        strSQL = ""
        strSQL = "Select * from StockMaster Where StockId = '" & SystemFunction.RpStr(strParentId) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        Else
            FetchById = True
        End If
    End Function
    ''' <summary>
    ''' Works like FetchById but matches on StockCode.
    ''' </summary>
    Function FetchByCode(ByVal strParentCode As String) As Boolean
        FetchByCode = False
        strSQL = ""
        strSQL = "Select * from StockMaster Where StockCode = '" & SystemFunction.RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        Else
            FetchByCode = True
        End If
    End Function
    ''' <summary>
    ''' Matches on StockBarcode. If several rows share a barcode, LoadInfor keeps only the first one
    ''' the reader returns.
    ''' </summary>
    Function FetchByBarCode(ByVal strParentCode As String) As Boolean
        FetchByBarCode = False
        strSQL = ""
        strSQL = "Select * from StockMaster Where StockBarcode = '" & SystemFunction.RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        Else
            FetchByBarCode = True
        End If
    End Function
    ''' <summary>
    ''' Runs any query whose columns include every StockMaster field read below, and copies the
    ''' first row only. Appending "" turns a database null into an empty string and other values
    ''' into their text, so every string field ends up non-null.
    ''' </summary>
    Function LoadInfor(ByVal strQuery As String) As Boolean
        Dim RS As OleDbDataReader 'Set a recordset
        LoadInfor = False

        ClearRecord() 'Clear Variables 
        RS = DataHandler.GetDataReader(strQuery)

        If RS.Read() Then

            ' StockId is filled here, which UpdateImage needs as its key.
            StockId = RS("StockId") & ""
            StockCode = RS("StockCode") & ""
            StockDesc = RS("StockDesc") & ""
            StockDesc1 = RS("StockDesc1") & ""
            StockGroup = RS("StockGroup") & ""
            StockCategory = RS("StockCategory") & ""
            StockBarcode = RS("StockBarcode") & ""
            StockUOM = RS("StockUOM") & ""
            StockUnitPrice = RS("StockUnitPrice") & ""
            StockLastUnitPrice = RS("StockLastUnitPrice") & ""
            StockLastUnitPriceDate = RS("StockLastUnitPriceDate") & ""
            StockLastUnitPricePONo = RS("StockLastUnitPricePONo") & ""
            StockLength = RS("StockLength") & ""
            StockWidth = RS("StockWidth") & ""
            StockHeight = RS("StockHeight") & ""
            StockWeight = RS("StockWeight") & ""
            StockM3 = RS("StockM3") & ""
            StockQtyInCtn = RS("StockQtyInCtn") & ""
            ' The image column is binary, so it goes to StockPic instead of StockImage. It is
            ' checked for null first because the cast would fail on DBNull.
            If Not IsDBNull(RS("StockImage")) Then
                StockPic = CType(RS("StockImage"), Byte())
            End If
            StockRemark1 = RS("StockRemark1") & ""
            StockRemark2 = RS("StockRemark2") & ""
            StockIsValid = RS("StockIsValid") & ""
            StockCreateBy = RS("StockCreateBy") & ""
            StockCreateDate = RS("StockCreateDate") & ""
            StockLastUpdateBy = RS("StockLastUpdateBy") & ""
            StockLastUpdateDate = RS("StockLastUpdateDate") & ""
            LoadInfor = True

        Else
            LoadInfor = False
        End If
        ' The reader is closed on both the found and the not-found paths.
        RS.Close()

    End Function
    ''' <summary>
    ''' Returns False only when ExecuteSQL throws. True means the delete ran, not that a row with
    ''' this id existed.
    ''' </summary>
    Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            strSQL = ""
            strSQL = strSQL & "Delete from StockMaster Where StockId = '" & SystemFunction.RpStr(strParentID) & "' "
            DataHandler.ExecuteSQL(strSQL, "")
        Catch ex As Exception
            Exit Function
        End Try

        DeleteRecord = True
    End Function
    ''' <summary>
    ''' Records the latest purchase price for the item by code, not by id. The date comes from the
    ''' server's GetDate(), and PONo is stored as given. Returns True once ExecuteSQL returns.
    ''' </summary>
    Function UpdateLastPrice(ByVal StockCode1 As String, ByVal Price As String, ByVal PONo As String) As Boolean
        UpdateLastPrice = False
        strSQL = ""
        strSQL = strSQL & " UPDATE StockMaster SET"
        strSQL = strSQL & " StockLastUnitPrice = '" & SystemFunction.RpStr(Price) & "'"
        strSQL = strSQL & ", StockLastUnitPriceDate = GetDate()"
        strSQL = strSQL & ", StockLastUnitPricePONo = '" & SystemFunction.RpStr(PONo) & "'"
        strSQL = strSQL & " Where StockCode = '" & SystemFunction.RpStr(StockCode1) & "'"
        DataHandler.ExecuteSQL(strSQL, "")
        UpdateLastPrice = True
    End Function

End Class
