''' <summary>
''' Holds one StockVendor row in public string fields and moves it to and from the database with SQL
''' text built by concatenation, each value passed through RpStr and wrapped in quotes. The audit
''' columns come from UserLoginName and the server's GetDate(), never from the fields themselves.
''' The fetch methods build a WHERE query and hand it to LoadInfor, which blanks every field and
''' then copies in the first matching row, so a fetch that finds nothing leaves the object empty.
''' InsertRecord runs RecordIsValid("add") before writing. UpdateRecord and DeleteRecord match on an
''' id argument rather than on StockVendorId. Every method uses the strSQL field as scratch space.
''' </summary>
Public Class cStockVendor
    ''' <summary>
    ''' Each method resets this to "" before building. InsertRecord resets it only after
    ''' RecordIsValid returns, because RecordIsExist overwrites it along the way.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' Every column is kept as a string, including price and dates. LoadInfor appends "" to each
    ''' value read, so a database null arrives here as "".
    ''' </summary>
    Public StockVendorId As String
    Public StockVendorStockCode As String
    Public StockVendorVendorCode As String
    Public StockVendorUOM As String
    Public StockVendorUnitPrice As String
    Public StockVendorCreateBy As String
    Public StockVendorCreateDate As String
    Public StockVendorLastUpdateBy As String
    Public StockVendorLastUpdateDate As String

    Public Sub New()
        StockVendorId = ""
        StockVendorStockCode = ""
        StockVendorVendorCode = ""
        StockVendorUOM = ""
        StockVendorUnitPrice = ""
        StockVendorCreateBy = ""
        StockVendorCreateDate = ""
        StockVendorLastUpdateBy = ""
        StockVendorLastUpdateDate = ""
    End Sub

    ''' <summary>
    ''' Sets the same values as the constructor. LoadInfor calls this first so that a query matching
    ''' no row does not leave behind the values of an earlier record.
    ''' </summary>
    Public Sub ClearRecord()
        StockVendorId = ""
        StockVendorStockCode = ""
        StockVendorVendorCode = ""
        StockVendorUOM = ""
        StockVendorUnitPrice = ""
        StockVendorCreateBy = ""
        StockVendorCreateDate = ""
        StockVendorLastUpdateBy = ""
        StockVendorLastUpdateDate = ""
    End Sub

    ''' <summary>
    ''' Stops at the first failed check, shows an alert and returns False. Only the stock code is
    ''' required, and Trim means a code of spaces also fails. The duplicate check runs only when
    ''' strState is "add".
    ''' </summary>
    Public Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If Trim(StockVendorStockCode) = "" Then
            Alert("Stock Code can't be blank!", "1")
            Exit Function
        End If

        If strState = "add" Then
            ' A duplicate is a repeated stock code and vendor code pair. Stock "A1" with vendor
            ' "V1" and "A1" with "V2" both pass, but a second "A1"/"V1" is rejected.
            If RecordIsExist(StockVendorStockCode, StockVendorVendorCode) = True Then
                Alert(StockVendorVendorCode & "Is Duplicated. Auto Skip", "1")
                Exit Function
            End If
        End If
        RecordIsValid = True

    End Function

    ''' <summary>
    ''' strNewId is taken ByRef and handed to ExecuteSQL unchanged. The id column is absent from the
    ''' column list, so this statement supplies no id. The result is False only when validation
    ''' fails; otherwise it is True once ExecuteSQL returns.
    ''' </summary>
    Public Function InsertRecord(ByRef strNewId As String) As Boolean
        InsertRecord = False
        If RecordIsValid("add") = False Then
            Exit Function
        End If

        strSQL = ""
        strSQL = strSQL + " Insert Into StockVendor("
        strSQL = strSQL + " StockVendorStockCode"
        strSQL = strSQL + ", StockVendorVendorCode"
        strSQL = strSQL + ", StockVendorUOM"
        strSQL = strSQL + ", StockVendorUnitPrice"
        strSQL = strSQL + ", StockVendorCreateBy"
        strSQL = strSQL + ", StockVendorCreateDate"
        strSQL = strSQL + ", StockVendorLastUpdateBy"
        strSQL = strSQL + ", StockVendorLastUpdateDate"
        strSQL = strSQL + ")values("
        strSQL = strSQL + " '" & RpStr(StockVendorStockCode) & "'"
        strSQL = strSQL + ", '" & RpStr(StockVendorVendorCode) & "'"
        strSQL = strSQL + ", '" & RpStr(StockVendorUOM) & "'"
        strSQL = strSQL + ", '" & RpStr(StockVendorUnitPrice) & "'"
        strSQL = strSQL + ", '" & RpStr(UserLoginName) & "'"
        ' GetDate() is evaluated by the database, so on insert the create and last-update times
        ' are the same server timestamp.
        strSQL = strSQL + ", GetDate()"
        strSQL = strSQL + ", '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL + ", GetDate()"
        strSQL = strSQL + ")"
        Call ExecuteSQL(strSQL, strNewId)

        InsertRecord = True

    End Function

    ''' <summary>
    ''' Unlike InsertRecord, this does not call RecordIsValid. It rewrites the stock and vendor
    ''' codes along with UOM and price on the row whose id is strParentId.
    ''' </summary>
    Public Function UpdateRecord(ByVal strParentId As String) As Boolean
        UpdateRecord = False

        strSQL = ""
        strSQL += " UPDATE StockVendor SET"
        strSQL = strSQL + " StockVendorStockCode = '" & RpStr(StockVendorStockCode) & "'"
        strSQL = strSQL + ", StockVendorVendorCode = '" & RpStr(StockVendorVendorCode) & "'"
        strSQL = strSQL + ", StockVendorUOM = '" & RpStr(StockVendorUOM) & "'"
        strSQL = strSQL + ", StockVendorUnitPrice = '" & RpStr(StockVendorUnitPrice) & "'"
        strSQL = strSQL + ", StockVendorLastUpdateBy = '" & RpStr(UserLoginName) & "' "
        strSQL = strSQL + ", StockVendorLastUpdateDate = GetDate() "
        ' The create columns are left out of SET, so the original creator and creation date
        ' survive every update.
        strSQL = strSQL + " Where StockVendorId = '" & RpStr(strParentId) & "'"
        Call ExecuteSQL(strSQL, "")

        UpdateRecord = True

    End Function

    ''' <summary>
    ''' Returns True as soon as one row matches both codes. The reader is closed before returning so
    ''' that a later GetDataReader call starts clean.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String, ByVal VendorCode As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        RecordIsExist = False
        strSQL = ""
        strSQL = strSQL + "Select StockVendorId From StockVendor "
        strSQL = strSQL + "Where StockVendorStockCode = '" & RpStr(strParentCode) & "' AND StockVendorVendorCode = '" & RpStr(VendorCode) & "' "
        dtrTemp = GetDataReader(strSQL)
        If dtrTemp.Read() = True Then
            RecordIsExist = True
        End If
        dtrTemp.Close()
        dtrTemp = Nothing
    End Function

    Public Function FetchById(ByVal strParentId As String) As Boolean
        FetchById = False
        strSQL = ""
        strSQL = strSQL + "Select * from StockVendor Where StockVendorId = '" & RpStr(strParentId) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        End If
        FetchById = True
    End Function

    ''' <summary>
    ''' Stock codes repeat across vendors, because uniqueness is only on the stock and vendor pair,
    ''' so this loads whichever matching row the reader returns first.
    ''' </summary>
    Public Function FetchByCode(ByVal strParentCode As String) As Boolean
        FetchByCode = False
        strSQL = ""
        strSQL = strSQL + "Select * from StockVendor Where StockVendorStockCode = '" & RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        End If
        FetchByCode = True
    End Function
    Public Function FetchByBarCode(ByVal strParentCode As String) As Boolean
        FetchByBarCode = False
        strSQL = ""
        strSQL = strSQL + "Select * from StockVendor Where StockBarcode = '" & RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        End If
        FetchByBarCode = True
    End Function

    ''' <summary>
    ''' strQuery must return columns with the names read below. Only the first row is used, and any
    ''' further rows are ignored.
    ''' </summary>
    Public Function LoadInfor(ByVal strQuery As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        LoadInfor = False
        Call ClearRecord()
        dtrTemp = GetDataReader(strQuery)
        If dtrTemp.Read Then
            StockVendorId = dtrTemp("StockVendorId") & ""
            StockVendorStockCode = dtrTemp("StockVendorStockCode") & ""
            StockVendorVendorCode = dtrTemp("StockVendorVendorCode") & ""
            StockVendorUOM = dtrTemp("StockVendorUOM") & ""
            StockVendorUnitPrice = dtrTemp("StockVendorUnitPrice") & ""
            'Core Field
            StockVendorCreateBy = dtrTemp("StockVendorCreateBy") & ""
            StockVendorCreateDate = dtrTemp("StockVendorCreateDate") & ""
            StockVendorLastUpdateBy = dtrTemp("StockVendorLastUpdateBy") & ""
            StockVendorLastUpdateDate = dtrTemp("StockVendorLastUpdateDate") & ""

            LoadInfor = True
        Else
            LoadInfor = False
        End If
        dtrTemp.Close()
    End Function
    ''' <summary>
    ''' An exception raised while building or running the delete is caught and reported as False
    ''' instead of propagating. The result is True whenever ExecuteSQL returns, whether or not a row
    ''' matched.
    ''' </summary>
    Public Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            strSQL = ""
            strSQL = strSQL + "Delete from StockVendor Where StockVendorId = '" & RpStr(strParentID) & "' "
            Call ExecuteSQL(strSQL, "")
        Catch ex As Exception
            Exit Function
        End Try
        DeleteRecord = True
    End Function

End Class
