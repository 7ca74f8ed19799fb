' Holds one vendor record as public string fields and moves it to and from the VendorMaster table
' by building SQL text. LoadInfor, used by FetchById and FetchByCode, clears the fields and fills
' them from the first matching row. InsertRecord and UpdateRecord validate through RecordIsValid
' and then write every field, and DeleteRecord removes a row by id. All methods share the strSQL
' field, so each one resets it before building its statement. A typical edit loads with FetchById,
' changes some fields, then calls UpdateRecord so untouched columns are written back with their
' loaded values.
Imports System.Data.OleDb

Public Class cVendorMaster

    ''' <summary>
    ''' Shared SQL buffer for every method; RecordIsExist overwrites it during validation, so
    ''' callers rebuild it afterwards.
    ''' </summary>
    Dim strSQL As String

    ''' <summary>
    ''' Every column is held as a string, including the id and the dates; LoadInfor converts each
    ''' value it reads to text.
    ''' </summary>
    Public VendorId As String = ""
    Public VendorCode As String = ""
    Public VendorDesc As String = ""
    Public VendorDesc1 As String = ""
    Public VendorContactPerson As String = ""
    Public VendorGroup As String = ""
    Public VendorAdd1 As String = ""
    Public VendorAdd2 As String = ""
    Public VendorAdd3 As String = ""
    Public VendorTel1 As String = ""
    Public VendorTel2 As String = ""
    Public VendorFax As String = ""
    Public VendorEmail As String = ""
    Public VendorCountry As String = ""
    Public VendorState As String = ""
    Public VendorCity As String = ""
    Public VendorIsValid As String = ""
    Public VendorCreateBy As String = ""
    Public VendorCreateDate As String = ""
    Public VendorLastUpdateBy As String = ""
    Public VendorLastUpdateDate As String = ""

    ''' <summary>
    ''' Resets every field to empty; LoadInfor calls it first so a failed lookup leaves no values
    ''' from an earlier record.
    ''' </summary>
    Sub ClearRecord()

        VendorId = ""
        VendorCode = ""
        VendorDesc = ""
        VendorDesc1 = ""
        VendorContactPerson = ""
        VendorGroup = ""
        VendorAdd1 = ""
        VendorAdd2 = ""
        VendorAdd3 = ""
        VendorTel1 = ""
        VendorTel2 = ""
        VendorFax = ""
        VendorEmail = ""
        VendorCountry = ""
        VendorState = ""
        VendorCity = ""
        VendorIsValid = ""
        VendorCreateBy = ""
        VendorCreateDate = ""
        VendorLastUpdateBy = ""
        VendorLastUpdateDate = ""

    End Sub

    ''' <summary>
    ''' Checks run in order: a blank code is reported before a blank description, and the duplicate
    ''' lookup runs only when both are filled and strState is exactly "add". Trim makes a value of
    ''' only spaces count as blank. Each failure shows one Alert and returns False. Example:
    ''' VendorCode "V01" with VendorDesc "  " alerts about the description and never queries the
    ''' table.
    ''' </summary>
    Function RecordIsValid(ByVal strState As String) As Boolean

        'Check required value.
        Dim blnResult As Boolean = False

        If Trim(VendorCode) = "" Then
            Alert("Stock Code can't be blank!", "1")
        ElseIf Trim(VendorDesc) = "" Then
            Alert("Stock Description can't be blank!", "1")
        Else
            ' Any other state, such as "edit", skips the duplicate lookup, so an edit that keeps
            ' its own code is not reported as a duplicate.
            If strState = "add" Then
                If RecordIsExist(VendorCode) = True Then
                    Alert("Stock Code Duplicated!", "1")
                    ' Exit Function returns the Boolean default, False.
                    Exit Function
                End If
            End If
            blnResult = True
        End If

        Return blnResult
    End Function

    ''' <summary>
    ''' Returns False only when validation fails; otherwise it runs the insert and returns True.
    ''' There is no exception handling here, so a database error reaches the caller. strNewId is
    ''' passed ByRef straight to ExecuteSQL.
    ''' </summary>
    Function InsertRecord(ByRef strNewId As String) As Boolean

        InsertRecord = False

        If RecordIsValid("add") = False Then Exit Function

        ' This reset is needed because RecordIsExist, run inside RecordIsValid, left its own
        ' SELECT in strSQL.
        strSQL = ""
        strSQL = strSQL & " Insert Into VendorMaster("
        strSQL = strSQL & " VendorCode"
        strSQL = strSQL & ", VendorDesc"
        strSQL = strSQL & ", VendorDesc1"
        strSQL = strSQL & ", VendorContactPerson"
        strSQL = strSQL & ", VendorGroup"
        strSQL = strSQL & ", VendorAdd1"
        strSQL = strSQL & ", VendorAdd2"
        strSQL = strSQL & ", VendorAdd3"
        strSQL = strSQL & ", VendorTel1"
        strSQL = strSQL & ", VendorTel2"
        strSQL = strSQL & ", VendorFax"
        strSQL = strSQL & ", VendorEmail"
        strSQL = strSQL & ", VendorCountry"
        strSQL = strSQL & ", VendorState"
        strSQL = strSQL & ", VendorCity"
        strSQL = strSQL & ", VendorIsValid"
        strSQL = strSQL & ", VendorCreateBy"
        strSQL = strSQL & ", VendorCreateDate"
        strSQL = strSQL & ", VendorLastUpdateBy"
        strSQL = strSQL & ", VendorLastUpdateDate"
        strSQL = strSQL & ")values("
        strSQL = strSQL & " '" & RpStr(VendorCode) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorDesc) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorDesc1) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorContactPerson) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorGroup) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorAdd1) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorAdd2) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorAdd3) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorTel1) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorTel2) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorFax) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorEmail) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorCountry) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorState) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorCity) & "'"
        strSQL = strSQL & ", '" & RpStr(VendorIsValid) & "'"
        ' The create and update columns ignore the object's fields: both "by" columns take
        ' UserLoginName and both dates take the server's GetDate(), so a new row starts with
        ' matching create and update stamps.
        strSQL = strSQL & ", '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL & ", GetDate()"
        strSQL = strSQL & ", '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL & ", GetDate()"
        strSQL = strSQL & ")"
        ExecuteSQL(strSQL, strNewId)

        InsertRecord = True
    End Function

    ''' <summary>
    ''' Writes every column from the current fields, including the create and update stamps, and
    ''' picks the row by the VendorId field. Fields left empty are written as empty strings, so load
    ''' the record first with FetchById to keep its existing values.
    ''' </summary>
    Function UpdateRecord(ByVal strParentId As String) As Boolean

        UpdateRecord = False

        If RecordIsValid("edit") = False Then Exit Function

        strSQL = ""
        strSQL = strSQL & " UPDATE VendorMaster SET"
        strSQL = strSQL & " VendorCode = '" & RpStr(VendorCode) & "'"
        strSQL = strSQL & ", VendorDesc = '" & RpStr(VendorDesc) & "'"
        strSQL = strSQL & ", VendorDesc1 = '" & RpStr(VendorDesc1) & "'"
        strSQL = strSQL & ", VendorContactPerson = '" & RpStr(VendorContactPerson) & "'"
        strSQL = strSQL & ", VendorGroup = '" & RpStr(VendorGroup) & "'"
        strSQL = strSQL & ", VendorAdd1 = '" & RpStr(VendorAdd1) & "'"
        strSQL = strSQL & ", VendorAdd2 = '" & RpStr(VendorAdd2) & "'"
        strSQL = strSQL & ", VendorAdd3 = '" & RpStr(VendorAdd3) & "'"
        strSQL = strSQL & ", VendorTel1 = '" & RpStr(VendorTel1) & "'"
        strSQL = strSQL & ", VendorTel2 = '" & RpStr(VendorTel2) & "'"
        strSQL = strSQL & ", VendorFax = '" & RpStr(VendorFax) & "'"
        strSQL = strSQL & ", VendorEmail = '" & RpStr(VendorEmail) & "'"
        strSQL = strSQL & ", VendorCountry = '" & RpStr(VendorCountry) & "'"
        strSQL = strSQL & ", VendorState = '" & RpStr(VendorState) & "'"
        strSQL = strSQL & ", VendorCity = '" & RpStr(VendorCity) & "'"
        strSQL = strSQL & ", VendorIsValid = '" & RpStr(VendorIsValid) & "'"
        strSQL = strSQL & ", VendorCreateBy = '" & RpStr(VendorCreateBy) & "'"
        strSQL = strSQL & ", VendorCreateDate = '" & RpStr(VendorCreateDate) & "'"
        strSQL = strSQL & ", VendorLastUpdateBy = '" & RpStr(VendorLastUpdateBy) & "'"
        strSQL = strSQL & ", VendorLastUpdateDate = '" & RpStr(VendorLastUpdateDate) & "'"
        strSQL = strSQL & "  Where VendorId = '" & RpStr(VendorId) & "'"
        ExecuteSQL(strSQL, "")

        UpdateRecord = True
    End Function

    ''' <summary>
    ''' True when at least one row has the given code; the reader is closed before returning in both
    ''' cases.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String) As Boolean
        Dim objRs As OleDbDataReader
        RecordIsExist = False

        strSQL = ""
        strSQL = strSQL & "Select VendorCode From VendorMaster "
        strSQL = strSQL & "Where VendorCode = '" & RpStr(strParentCode) & "' "

        objRs = GetDataReader(strSQL)
        If objRs.Read Then
            RecordIsExist = True
        End If
        objRs.Close()
        objRs = Nothing
    End Function

    ''' <summary>
    ''' The result comes from LoadInfor: True when a row with this id exists and the fields are
    ''' filled, False with all fields left empty.
    ''' </summary>
    Function FetchById(ByVal strParentId As String) As Boolean

        FetchById = False

        strSQL = ""
        strSQL = "Select * from VendorMaster Where VendorId = '" & RpStr(strParentId) & "' "
        If LoadInfor(strSQL) = False Then Exit Function

        FetchById = True
    End Function

    ''' <summary>
    ''' Same as FetchById but matches on VendorCode; a miss also leaves every field empty.
    ''' </summary>
    Function FetchByCode(ByVal strParentCode As String) As Boolean

        FetchByCode = False

        strSQL = ""
        strSQL = "Select * from VendorMaster Where VendorCode = '" & RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then Exit Function

        FetchByCode = True
    End Function

    ''' <summary>
    ''' Works with any SELECT that returns the VendorMaster columns; only the first row is read even
    ''' if the query matches several.
    ''' </summary>
    Function LoadInfor(ByVal strQuery As String) As Boolean
        Dim objRs As OleDbDataReader
        Dim blnFound As Boolean = False

        ClearRecord()

        objRs = GetDataReader(strQuery)
        If objRs.Read Then
            ' Appending "" turns a DBNull column into an empty string and any other value into its
            ' text, so a null VendorDesc1 becomes "".
            VendorId = objRs("VendorId") & ""
            VendorCode = objRs("VendorCode") & ""
            VendorDesc = objRs("VendorDesc") & ""
            VendorDesc1 = objRs("VendorDesc1") & ""
            VendorContactPerson = objRs("VendorContactPerson") & ""
            VendorGroup = objRs("VendorGroup") & ""
            VendorAdd1 = objRs("VendorAdd1") & ""
            VendorAdd2 = objRs("VendorAdd2") & ""
            VendorAdd3 = objRs("VendorAdd3") & ""
            VendorTel1 = objRs("VendorTel1") & ""
            VendorTel2 = objRs("VendorTel2") & ""
            VendorFax = objRs("VendorFax") & ""
            VendorEmail = objRs("VendorEmail") & ""
            VendorCountry = objRs("VendorCountry") & ""
            VendorState = objRs("VendorState") & ""
            VendorCity = objRs("VendorCity") & ""
            VendorIsValid = objRs("VendorIsValid") & ""
            VendorCreateBy = objRs("VendorCreateBy") & ""
            VendorCreateDate = objRs("VendorCreateDate") & ""
            VendorLastUpdateBy = objRs("VendorLastUpdateBy") & ""
            VendorLastUpdateDate = objRs("VendorLastUpdateDate") & ""


            blnFound = True
        Else
            blnFound = False
        End If
        objRs.Close()
        Return blnFound
    End Function

    ''' <summary>
    ''' Returns False only if building or running the delete throws; a delete that matches no row
    ''' still returns True.
    ''' </summary>
    Function DeleteRecord(ByVal strParentID As String) As Boolean

        DeleteRecord = False

        Try
            strSQL = ""
            strSQL = strSQL & "Delete from VendorMaster Where VendorId = '" & RpStr(strParentID) & "' "
            ExecuteSQL(strSQL, "")

        Catch ex As Exception
            Exit Function
        End Try

        DeleteRecord = True
    End Function
End Class
