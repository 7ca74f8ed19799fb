''' <summary>
''' Lists the configured database tags and, on Login, copies the connection settings at the chosen
''' index into the shared connection variables before checking the user against that database.
''' </summary>
Public Class frmLogin

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Tag As Object In ALDBTag
            DBTag.Items.Add(Tag)
        Next
        If DBTag.Items.Count > 0 Then DBTag.SelectedIndex = 0
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim I As Integer = DBTag.SelectedIndex
        If I < 0 Then Exit Sub
        ' ALDataSource, ALCatelog, ALID, ALPassword and ALCounterCode are read at the tag's index,
        ' so they must line up entry for entry with ALDBTag. RefreshStrConn follows, so cLogin
        ' works against the chosen database.
        connDataSource = ALDataSource(I)
        connCatelog = ALCatelog(I)
        connID = ALID(I)
        connPassword = ALPassword(I)
        CounterCode = ALCounterCode(I)
        RefreshStrConn()
        If New cLogin().Login(UserCode.Text, UserPass.Text) Then
            Me.DialogResult = DialogResult.OK
        Else
            Alert("Invalid User Code or Password!", "1")
            UserPass.Focus()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
