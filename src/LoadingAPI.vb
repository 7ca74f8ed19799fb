''' <summary>
''' Holds session-wide login, trial and screen state shared across the program, and starts the
''' application from Main after loading settings.
''' </summary>
Module LoadingAPI

    ''' <summary>
    ''' Session-wide values. GetConnValue overwrites CounterCode from row 0 of Config.xml.
    ''' </summary>
    Public CounterCode As String = "User1"
    Public UserLoginName As String = ""
    Public UserLevel As String = "0"
    Public UserLoginTime As String = ""
    Public IsTrial As Boolean = True
    Public IsTemp As Boolean = True
    Public TmpUserLoginName As String
    Public TmpUserLevel As String
    Public ScreenX As Integer
    Public ScreenY As Integer

    Public Sub Main()
        Application.EnableVisualStyles()
        GetConnValue()
        ' Any dialog result other than OK skips Application.Run, so Main returns without ever
        ' showing the MDI window.
        If New frmLogin().ShowDialog() = DialogResult.OK Then Application.Run(New MDI)
    End Sub

    Public Sub GetDefaultSettings()

    End Sub

End Module
