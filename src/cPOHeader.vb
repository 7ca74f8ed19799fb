''' <summary>
''' Holds one purchase order in memory, as header fields and a list of lines, and moves it to and
''' from the POHeader and PODetail tables. Callers fill the fields and Lines, then call InsertRecord
''' or UpdateRecord; both validate first and write the header before its lines, which take the
''' header's POHId. FetchById works the other way, reading the header and then its lines. Every
''' field is a string, so dates and numbers are converted with CDate and Val only as they go into
''' the SQL.
''' </summary>
Public Class cPOHeader
    Dim strSQL As String
    Public POHId As String = ""
    Public POHNo As String = ""
    Public POHDate As String = ""
    Public POHVendorCode As String = ""
    Public POHCurrencyCode As String = ""
    Public POHStatus As String = ""
    Public POHAmount As String = ""
    Public POHRemark As String = ""
    Public POHCreateBy As String = ""
    Public POHCreateDate As String = ""
    Public POHLastUpdateBy As String = ""
    Public POHLastUpdateDate As String = ""
    ' One entry a line: stock code, description, UOM, quantity, unit price, amount.
    Public Lines As New List(Of String())

    ''' <summary>
    ''' Resets every field to "" and empties Lines. SaveAction on the entry form calls this before
    ''' re-adding the grid's rows, so the Lines.Clear keeps lines from an earlier attempt out of the
    ''' next save.
    ''' </summary>
    Public Sub ClearRecord()
        POHId = ""
        POHNo = ""
        POHDate = ""
        POHVendorCode = ""
        POHCurrencyCode = ""
        POHStatus = ""
        POHAmount = ""
        POHRemark = ""
        POHCreateBy = ""
        POHCreateDate = ""
        POHLastUpdateBy = ""
        POHLastUpdateDate = ""
        Lines.Clear()
    End Sub

    ''' <summary>
    ''' Refuses a PO whose vendor code is blank or only spaces, or which has no lines. The first
    ''' failure alerts the user and returns False.
    ''' </summary>
    Public Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If Trim(POHVendorCode) = "" Then
            Alert("Vendor can't be blank!", "1")
            Exit Function
        End If
        If Lines.Count = 0 Then
            Alert("PO has no line!", "1")
            Exit Function
        End If
        RecordIsValid = True
    End Function

    Public Function InsertRecord(ByRef strNewId As String) As Boolean
        InsertRecord = False
        If RecordIsValid("add") = False Then Exit Function

        ' The PO number is the "PO" running number for the PO date, padded to six digits: 42
        ' becomes "000042".
        POHNo = Format(CInt(GetRunningNo("PO", POHDate)), "000000")
        strSQL = ""
        strSQL = strSQL + " Insert Into POHeader("
        strSQL = strSQL + " POHNo, POHDate, POHVendorCode, POHCurrencyCode, POHStatus, POHAmount, POHRemark"
        strSQL = strSQL + ", POHCreateBy, POHCreateDate, POHLastUpdateBy, POHLastUpdateDate"
        ' The nine placeholders are positional. The first eight take POHNo through POHCreateBy,
        ' GetDate() stamps both dates, and the ninth takes POHLastUpdateBy, so the argument list
        ' must follow this column order. Val turns a blank amount into 0.
        strSQL = strSQL + ")values(?, ?, ?, ?, ?, ?, ?, ?, GetDate(), ?, GetDate())"
        Call ExecuteSQL(strSQL, strNewId, POHNo, CDate(POHDate), POHVendorCode, POHCurrencyCode, POHStatus, Val(POHAmount), POHRemark, UserLoginName, UserLoginName)
        ' POHId must be set before InsertLines, which writes it into every PODetail row as
        ' PODPOHId.
        POHId = strNewId
        InsertLines()

        InsertRecord = True
    End Function

    Public Function UpdateRecord(ByVal strParentId As String) As Boolean
        UpdateRecord = False
        If RecordIsValid("edit") = False Then Exit Function

        strSQL = ""
        strSQL = strSQL + "Update POHeader Set "
        strSQL = strSQL + "POHDate = ?, POHVendorCode = ?, POHCurrencyCode = ?, POHStatus = ?, POHAmount = ?, POHRemark = ?"
        strSQL = strSQL + ", POHLastUpdateBy = ?, POHLastUpdateDate = GetDate() "
        strSQL = strSQL + " Where POHId = ?"
        ' The arguments follow the placeholders: six header values, the user, then strParentId for
        ' the Where. POHNo and the create fields are not in the Set list, so an update keeps them.
        Call ExecuteSQL(strSQL, "", CDate(POHDate), POHVendorCode, POHCurrencyCode, POHStatus, Val(POHAmount), POHRemark, UserLoginName, strParentId)
        POHId = strParentId
        ' Lines are replaced as a whole: this header's existing PODetail rows are deleted and
        ' Lines re-inserted. Lines must therefore hold the complete set, and a line left out of it
        ' is gone from the table.
        Call ExecuteSQL("Delete from PODetail Where PODPOHId = ?", "", strParentId)
        InsertLines()

        UpdateRecord = True
    End Function

    ''' <summary>
    ''' Writes one PODetail row per entry of Lines under the current POHId. Quantity, unit price and
    ''' amount pass through Val, so "" or "abc" becomes 0, "2.5" becomes 2.5 and "12abc" becomes 12.
    ''' </summary>
    Private Sub InsertLines()
        For Each Line As String() In Lines
            Call ExecuteSQL("Insert Into PODetail(PODPOHId, PODStockCode, PODDesc, PODUOM, PODQty, PODUnitPrice, PODAmount)values(?, ?, ?, ?, ?, ?, ?)", "", _
                POHId, Line(0), Line(1), Line(2), Val(Line(3)), Val(Line(4)), Val(Line(5)))
        Next
    End Sub

    ''' <summary>
    ''' Returns False, with the record left cleared, when no header has this id. Otherwise it fills
    ''' the fields, appending "" so a DBNull column becomes "", then reads the lines in PODId order
    ''' into six-element arrays in the layout that InsertLines writes.
    ''' </summary>
    Public Function FetchById(ByVal strParentId As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        FetchById = False
        Call ClearRecord()
        dtrTemp = GetDataReader("Select * from POHeader Where POHId = ?", strParentId)
        If dtrTemp.Read = False Then
            dtrTemp.Close()
            Exit Function
        End If
        POHId = dtrTemp("POHId") & ""
        POHNo = dtrTemp("POHNo") & ""
        POHDate = dtrTemp("POHDate") & ""
        POHVendorCode = dtrTemp("POHVendorCode") & ""
        POHCurrencyCode = dtrTemp("POHCurrencyCode") & ""
        POHStatus = dtrTemp("POHStatus") & ""
        POHAmount = dtrTemp("POHAmount") & ""
        POHRemark = dtrTemp("POHRemark") & ""
        'Core Field
        POHCreateBy = dtrTemp("POHCreateBy") & ""
        POHCreateDate = dtrTemp("POHCreateDate") & ""
        POHLastUpdateBy = dtrTemp("POHLastUpdateBy") & ""
        POHLastUpdateDate = dtrTemp("POHLastUpdateDate") & ""
        dtrTemp.Close()

        dtrTemp = GetDataReader("Select PODStockCode, PODDesc, PODUOM, PODQty, PODUnitPrice, PODAmount from PODetail Where PODPOHId = ? Order By PODId", strParentId)
        Do While dtrTemp.Read
            Lines.Add(New String() {dtrTemp("PODStockCode") & "", dtrTemp("PODDesc") & "", dtrTemp("PODUOM") & "", dtrTemp("PODQty") & "", dtrTemp("PODUnitPrice") & "", dtrTemp("PODAmount") & ""})
        Loop
        dtrTemp.Close()
        FetchById = True
    End Function

    ''' <summary>
    ''' PODetail rows are removed before their header. An exception from either statement returns
    ''' False, and the detail rows may already be deleted by then.
    ''' </summary>
    Public Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            Call ExecuteSQL("Delete from PODetail Where PODPOHId = ?", "", strParentID)
            Call ExecuteSQL("Delete from POHeader Where POHId = ?", "", strParentID)
        Catch ex As Exception
            Exit Function
        End Try
        DeleteRecord = True
    End Function

End Class
