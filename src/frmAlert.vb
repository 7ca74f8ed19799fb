''' <summary>
''' Shows the text in tmpStr and picks a button set from Type: "1" shows only Confirm, "2" shows OK
''' and Close, and any other value leaves the designer's defaults. ReturnValue is True only after OK
''' is clicked, while Confirm, Close and Escape set it to False. Callers set tmpStr and Type before
''' the form loads and read ReturnValue after it closes.
''' </summary>
Public Class frmAlert

    Public tmpStr As String
    Public ReturnValue As Boolean
    Public Type As String

    Private Sub frmAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label1.Text = tmpStr

        If Type = "1" Then
            btnConfirm.Visible = True
            btnOK.Visible = False
            btnClose.Visible = False
            btnConfirm.Focus()
        ElseIf Type = "2" Then
            btnConfirm.Visible = False
            btnOK.Visible = True
            btnClose.Visible = True
            btnOK.Focus()
        End If

        Me.Focus()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ReturnValue = True
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ReturnValue = False
        Me.Close()
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        ReturnValue = False
        Me.Close()
    End Sub

    Private Sub KeyEvent_FunctionKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ReturnValue = False
            Me.Close()
        End If
    End Sub
End Class
