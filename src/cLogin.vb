Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine

Public Class cLogin

    ''' <summary>
    ''' Returns True only when a UserMaster row matches both code and password, and then stores that
    ''' row's code, level and the login time.
    ''' </summary>
    Public Function Login(ByVal UserCode As String, ByVal UserPass As String) As Boolean

        Dim ds As DataSet
        Dim bReturn As Boolean = False

        ' Both inputs pass through RpStr before going into the quoted SQL; an empty UserID result
        ' leaves bReturn False.
        If CStr(DataHandler.ExecuteScalar("Select UserID From UserMaster Where UserCode = '" & RpStr(UserCode) & "' And UserPass = '" & RpStr(UserPass) & "'")) = "" Then
        Else
            ' Only the first matching row is read.
            ds = DataHandler.GetDataSet("Select UserCode,UserLevel From UserMaster Where UserCode = '" & RpStr(UserCode) & "' And UserPass = '" & RpStr(UserPass) & "'")
            UserLoginName = ds.Tables(0).Rows(0).Item("UserCode").ToString
            UserLevel = ds.Tables(0).Rows(0).Item("UserLevel").ToString
            UserLoginTime = GetServerDate()
            bReturn = True
        End If

        Return bReturn

    End Function

End Class
