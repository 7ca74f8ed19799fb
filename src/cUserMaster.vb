''' <summary>
''' Holds one UserMaster row in string fields, keyed by UserId, and reads and writes it with SQL
''' built by string concatenation. Its methods take no id argument: LoadInfor, UpdateRecord and
''' DeleteRecord all match on the UserId field, so a caller sets UserId first. Reads go through the
''' DR reader rather than a local one. InsertRecord is gated by CheckIsValid, which rejects a blank
''' or already used UserCode. Deleting is meant to be gated by DeleteIsValid, which counts the level
''' "2" users.
''' </summary>
Public Class cUserMaster

    Public UserId As String
    Public UserCode As String
    Public UserPass As String
    Public UserName As String
    Public UserLevel As String
    Public UserIsValid As String
    Public UserCreateBy As String
    Public UserCreateDate As String
    Public UserLastUpdateBy As String
    Public UserLastUpdateDate As String

    Dim strSQL As String

    Public Sub New()
        UserId = ""
        UserCode = ""
        UserPass = ""
        UserName = ""
        UserLevel = ""
        UserIsValid = ""
        UserCreateBy = ""
        UserCreateDate = ""
        UserLastUpdateBy = ""
        UserLastUpdateDate = ""
    End Sub

    ''' <summary>
    ''' Takes no add or edit state and always runs the duplicate check, so calling it for a user
    ''' whose code is already stored would fail. Here only InsertRecord calls it.
    ''' </summary>
    Public Function CheckIsValid() As Boolean
        CheckIsValid = False

        If Trim(UserCode) = "" Then
            Alert("User Code can't be blank!", "1")
            Exit Function
        End If

        If RecordIsExist() = True Then
            Alert("User Code Duplicated!", "1")
            Exit Function
        End If

        CheckIsValid = True

    End Function

    ''' <summary>
    ''' Requires UserId to be set beforehand. When no row matches, it returns False with the fields
    ''' unchanged, because this class does not clear them first. On success, UserId is overwritten
    ''' with the stored value.
    ''' </summary>
    Public Function LoadInfor() As Boolean
        LoadInfor = False

        strSQL = ""
        strSQL = strSQL + " Select * from UserMaster"
        strSQL = strSQL + " Where"
        strSQL = strSQL + " UserID = '" & RpStr(UserId) & "'"
        DR = GetDataReader(strSQL)

        If DR.HasRows = False Then
            DR.Close()
            Exit Function
        End If

        DR.Read()
        UserId = DR("UserId") & ""
        UserCode = DR("UserCode") & ""
        UserPass = DR("UserPass") & ""
        UserName = DR("UserName") & ""
        UserLevel = DR("UserLevel") & ""
        UserIsValid = DR("UserIsValid") & ""
        UserCreateBy = DR("UserCreateBy") & ""
        UserCreateDate = DR("UserCreateDate") & ""
        UserLastUpdateBy = DR("UserLastUpdateBy") & ""
        UserLastUpdateDate = DR("UserLastUpdateDate") & ""

        DR.Close()

        LoadInfor = True

    End Function

    ''' <summary>
    ''' UserId is passed to ExecuteSQL as its second argument. UserPass is written exactly as held
    ''' in the field.
    ''' </summary>
    Public Function InsertRecord() As Boolean
        InsertRecord = False

        If CheckIsValid() = False Then
            Exit Function
        End If


        strSQL = ""
        strSQL = strSQL + " Insert Into UserMaster("
        strSQL = strSQL + " UserCode"
        strSQL = strSQL + ", UserPass"
        strSQL = strSQL + ", UserName"
        strSQL = strSQL + ", UserLevel"
        strSQL = strSQL + ", UserIsValid"
        strSQL = strSQL + ", UserCreateBy"

        strSQL = strSQL + ", UserCreateDate"
        strSQL = strSQL + ", UserLastUpdateBy"
        strSQL = strSQL + ", UserLastUpdateDate"
        strSQL = strSQL + ")values("
        strSQL = strSQL + " '" & RpStr(UserCode) & "'"
        strSQL = strSQL + ", '" & RpStr(UserPass) & "'"
        strSQL = strSQL + ", '" & RpStr(UserName) & "'"
        strSQL = strSQL + ", '" & RpStr(UserLevel) & "'"
        strSQL = strSQL + ", '" & RpStr(UserIsValid) & "'"
        strSQL = strSQL + ", '" & RpStr(UserLoginName) & "'"

        strSQL = strSQL + ", Getdate()"
        strSQL = strSQL + ", '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL + ", Getdate()"
        strSQL = strSQL + ")"

        Call ExecuteSQL(strSQL, UserId)
        InsertRecord = True
    End Function

    ''' <summary>
    ''' Writes every editable field to the row matching UserId and does not call CheckIsValid, which
    ''' would report the user's own stored code as a duplicate.
    ''' </summary>
    Public Function UpdateRecord() As Boolean
        UpdateRecord = False

        strSQL = ""
        strSQL = strSQL + " UPDATE UserMaster SET"
        strSQL = strSQL + " UserCode = '" & RpStr(UserCode) & "'"
        strSQL = strSQL + ", UserPass = '" & RpStr(UserPass) & "'"
        strSQL = strSQL + ", UserName = '" & RpStr(UserName) & "'"
        strSQL = strSQL + ", UserLevel = '" & RpStr(UserLevel) & "'"
        strSQL = strSQL + ", UserIsValid = '" & RpStr(UserIsValid) & "'"

        strSQL = strSQL + ", UserLastUpdateBy = '" & RpStr(UserLoginName) & "'"
        strSQL = strSQL + ", UserLastUpdateDate = GetDate()"

        strSQL = strSQL + "  Where UserId = '" & RpStr(UserId) & "'"

        Call ExecuteSQL(strSQL, "")

        UpdateRecord = True

    End Function

    ''' <summary>
    ''' Returns False when UserCode is blank. Otherwise it returns True only when more than one user
    ''' has UserLevel '2': two such users gives True, one gives False. It does not look at the level
    ''' of the user being deleted.
    ''' </summary>
    Public Function DeleteIsValid() As Boolean
        DeleteIsValid = False
        If UserCode = "" Then Exit Function
        Dim rs As DataSet

        'Don't delete if the count of user record < 2
        rs = GetDataSet("Select UserID From UserMaster Where UserLevel = '2' ")
        If rs.Tables(0).Rows.Count > 1 Then
            DeleteIsValid = True
            rs = Nothing
            Exit Function
        End If
    End Function


    ''' <summary>
    ''' Does not call DeleteIsValid itself, so the caller runs that check first. The row is matched
    ''' by UserId.
    ''' </summary>
    Public Function DeleteRecord() As Boolean

        DeleteRecord = False

        strSQL = ""
        strSQL = strSQL + " Delete From UserMaster"
        strSQL = strSQL + " Where"
        strSQL = strSQL + " UserID = '" & RpStr(UserId) & "'"
        Call ExecuteSQL(strSQL, "")

        DeleteRecord = True

    End Function

    ''' <summary>
    ''' Matches on UserCode alone and uses HasRows, so no row is read. DR is closed and cleared so
    ''' that the next query can reuse it.
    ''' </summary>
    Private Function RecordIsExist() As Boolean

        RecordIsExist = False

        strSQL = ""
        strSQL = strSQL + "Select UserCode From UserMaster "
        strSQL = strSQL + "Where UserCode = '" & RpStr(UserCode) & "' "
        DR = GetDataReader(strSQL)

        If DR.HasRows Then
            RecordIsExist = True
        End If

        DR.Close()
        DR = Nothing

    End Function

End Class
