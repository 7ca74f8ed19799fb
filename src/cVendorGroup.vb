''' <summary>
''' Holds one VendorGroup row in string fields and loads or saves it with concatenated SQL. The
''' fetch methods pass a query to LoadInfor, which blanks the fields and copies in the first row.
''' Insert and update both validate through RecordIsValid, but only the insert path checks the group
''' code for duplicates. UpdateRecord never writes VendorGroupCode, so a group keeps the code it was
''' created with. Rows are matched by the id argument, and the audit columns come from UserLoginName
''' and the server's GetDate().
''' </summary>
Public Class cVendorGroup
    Dim strSQL As String
    Public VendorGroupId As String
    Public VendorGroupCode As String
    Public VendorGroupDesc As String
    ''' <summary>
    ''' RecordIsValid requires VendorGroupDesc but not this second description, so it may be blank.
    ''' </summary>
    Public VendorGroupDesc1 As String
    Public VendorGroupIsValid As String
    Public VendorGroupCreateBy As String
    Public VendorGroupCreateDate As String
    Public VendorGroupLastUpdateBy As String
    Public VendorGroupLastUpdateDate As String

    Public Sub New()
        VendorGroupId = ""
        VendorGroupCode = ""
        VendorGroupDesc = ""
        VendorGroupDesc1 = ""
        VendorGroupIsValid = ""
        VendorGroupCreateBy = ""
        VendorGroupCreateDate = ""
        VendorGroupLastUpdateBy = ""
        VendorGroupLastUpdateDate = ""
    End Sub

    Public Sub ClearRecord()
        VendorGroupId = ""
        VendorGroupCode = ""
        VendorGroupDesc = ""
        VendorGroupDesc1 = ""
        VendorGroupIsValid = ""
        VendorGroupCreateBy = ""
        VendorGroupCreateDate = ""
        VendorGroupLastUpdateBy = ""
        VendorGroupLastUpdateDate = ""
    End Sub

    ''' <summary>
    ''' Checks run in this order: code, description, duplicate. The first failure shows an alert and
    ''' returns False.
    ''' </summary>
    Public Function RecordIsValid(ByVal strState As String) As Boolean
        RecordIsValid = False
        If Trim(VendorGroupCode) = "" Then
            Alert("Group Code can't be blank!", "1")
            Exit Function
        End If
        If Trim(VendorGroupDesc) = "" Then
            Alert("Group Description can't be blank!", "1")
            Exit Function
        End If
        ' "edit" skips this check because the group's own stored row would otherwise match. For
        ' example, editing group "G1" would find "G1" and be refused.
        If strState = "add" Then
            If RecordIsExist(VendorGroupCode) = True Then
                Alert("Group Code Duplicated!", "1")
                Exit Function
            End If
        End If
        RecordIsValid = True
    End Function

    ''' <summary>
    ''' strNewId is taken ByRef and passed straight to ExecuteSQL. The id column is absent from the
    ''' column list. The result is False only when validation fails.
    ''' </summary>
    Public Function InsertRecord(ByRef strNewId As String) As Boolean
        InsertRecord = False
        If RecordIsValid("add") = False Then
            Exit Function
        End If

        strSQL = ""
        strSQL = strSQL + " Insert Into VendorGroup("
        strSQL = strSQL + " VendorGroupCode"
        strSQL = strSQL + ", VendorGroupDesc"
        strSQL = strSQL + ", VendorGroupDesc1"
        strSQL = strSQL + ", VendorGroupIsValid"
        strSQL = strSQL + ", VendorGroupCreateBy"
        strSQL = strSQL + ", VendorGroupCreateDate"
        strSQL = strSQL + ", VendorGroupLastUpdateBy"
        strSQL = strSQL + ", VendorGroupLastUpdateDate"
        strSQL = strSQL + ")values("
        strSQL = strSQL + " '" & RpStr(VendorGroupCode) & "'"
        strSQL = strSQL + ", '" & RpStr(VendorGroupDesc) & "'"
        strSQL = strSQL + ", '" & RpStr(VendorGroupDesc1) & "'"
        strSQL = strSQL + ", '" & RpStr(VendorGroupIsValid) & "'"
        strSQL = strSQL + ", '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL + ", GetDate()"
        strSQL = strSQL + ", '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL + ", GetDate()"
        strSQL = strSQL + ")"
        Call ExecuteSQL(strSQL, strNewId)

        InsertRecord = True

    End Function

    ''' <summary>
    ''' Validating with "edit" still demands a non-blank code and description, even though the code
    ''' is not written below.
    ''' </summary>
    Public Function UpdateRecord(ByVal strParentId As String) As Boolean
        UpdateRecord = False

        If RecordIsValid("edit") = False Then
            Exit Function
        End If

        strSQL = ""
        strSQL = strSQL + "Update VendorGroup Set "
        ' The code and create columns are left out of SET, so the group code, creator and creation
        ' date stay as they were inserted.
        strSQL = strSQL + "VendorGroupDesc = '" & RpStr(VendorGroupDesc) & "' "
        strSQL = strSQL + ", VendorGroupDesc1 = '" & RpStr(VendorGroupDesc1) & "' "
        strSQL = strSQL + ", VendorGroupIsValid = '" & RpStr(VendorGroupIsValid) & "' "
        strSQL = strSQL + ", VendorGroupLastUpdateBy = '" & RpStr(UserLoginName) & "' "
        strSQL = strSQL + ", VendorGroupLastUpdateDate = GetDate() "
        strSQL = strSQL + " Where VendorGroupId = '" & RpStr(strParentId) & "'"
        Call ExecuteSQL(strSQL, "")

        UpdateRecord = True

    End Function

    ''' <summary>
    ''' Matches on the code alone, so one existing row is enough to block an insert. The reader is
    ''' closed before returning.
    ''' </summary>
    Private Function RecordIsExist(ByVal strParentCode As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        RecordIsExist = False
        strSQL = ""
        strSQL = strSQL + "Select VendorGroupCode From VendorGroup "
        strSQL = strSQL + "Where VendorGroupCode = '" & RpStr(strParentCode) & "' "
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
        strSQL = strSQL + "Select * from VendorGroup Where VendorGroupId = '" & RpStr(strParentId) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        End If
        FetchById = True
    End Function

    ''' <summary>
    ''' Inserts through this class reject duplicate codes and updates never change a code, so this
    ''' normally matches at most one row.
    ''' </summary>
    Public Function FetchByCode(ByVal strParentCode As String) As Boolean
        FetchByCode = False
        strSQL = ""
        strSQL = strSQL + "Select * from VendorGroup Where VendorGroupCode = '" & RpStr(strParentCode) & "' "
        If LoadInfor(strSQL) = False Then
            Exit Function
        End If
        FetchByCode = True
    End Function

    ''' <summary>
    ''' strQuery must return the columns named below. ClearRecord runs first, so a query with no row
    ''' leaves every field blank and returns False.
    ''' </summary>
    Public Function LoadInfor(ByVal strQuery As String) As Boolean
        Dim dtrTemp As OleDb.OleDbDataReader
        LoadInfor = False
        Call ClearRecord()
        dtrTemp = GetDataReader(strQuery)
        If dtrTemp.Read Then
            VendorGroupId = dtrTemp("VendorGroupId") & ""
            VendorGroupCode = dtrTemp("VendorGroupCode") & ""
            VendorGroupDesc = dtrTemp("VendorGroupDesc") & ""
            VendorGroupDesc1 = dtrTemp("VendorGroupDesc1") & ""
            VendorGroupIsValid = dtrTemp("VendorGroupIsValid") & ""
            'Core Field
            VendorGroupCreateBy = dtrTemp("VendorGroupCreateBy") & ""
            VendorGroupCreateDate = dtrTemp("VendorGroupCreateDate") & ""
            VendorGroupLastUpdateBy = dtrTemp("VendorGroupLastUpdateBy") & ""
            VendorGroupLastUpdateDate = dtrTemp("VendorGroupLastUpdateDate") & ""

            LoadInfor = True
        Else
            LoadInfor = False
        End If
        dtrTemp.Close()
    End Function
    ''' <summary>
    ''' A caught exception gives False instead of propagating. The result is True whenever
    ''' ExecuteSQL returns, whether or not a row matched.
    ''' </summary>
    Public Function DeleteRecord(ByVal strParentID As String) As Boolean
        DeleteRecord = False
        Try
            strSQL = ""
            strSQL = strSQL + "Delete from VendorGroup Where VendorGroupId = '" & RpStr(strParentID) & "' "
            Call ExecuteSQL(strSQL, "")
        Catch ex As Exception
            Exit Function
        End Try
        DeleteRecord = True
    End Function

End Class
