Public Class StartTests
    Inherits OnCatalog
    Implements IDisposable

    ' Config.xml beside the program, which under the test runner is the test host.
    Private ReadOnly ConfigPath As String = Application.StartupPath & "/Config.xml"

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
        IO.File.WriteAllText(ConfigPath, "<Config><Database><DBServer>" & Db.Folder & "</DBServer><DBName>PurchaseOrder</DBName><DBUser>sa</DBUser><DBPass>sa</DBPass><CounterCode>C1</CounterCode><DBTag>Purchase Order</DBTag></Database></Config>")
        ALDataSource.Clear() : ALCatelog.Clear() : ALID.Clear() : ALPassword.Clear() : ALCounterCode.Clear() : ALDBTag.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(ConfigPath)
    End Sub

    <Fact>
    Public Sub LoginWithTheFirstUserOpensTheMainWindow()
        Dim Title As String = Nothing
        UI.OnForm(Of frmLogin)(Sub(F)
                                   F.UserCode.Text = "ADMIN"
                                   F.UserPass.Text = "admin"
                                   F.btnLogin.PerformClick()
                               End Sub)
        UI.OnForm(Of MDI)(Sub(F)
                              Title = F.Text
                              F.Close()
                          End Sub)
        LoadingAPI.Main()
        Assert.Equal("Purchase Order System v1.1", Title)
        Assert.Equal("ADMIN", UserLoginName)
        Assert.Empty(UI.Alerts)
    End Sub

    <Fact>
    Public Sub PasswordTypedInAnotherCaseLogsIn()
        ' frmUserMaster's password box upper-cases it; as on SQL Server, the case does not matter at login.
        Dim Users As frmUserMaster = UI.Open(Of frmUserMaster)()
        Users.btnAdd.PerformClick()
        Users.UserCode.Text = "CLERK"
        Users.UserPass.Text = "PW1"
        Users.UserLevel.Text = "USER"
        Users.btnDelete.PerformClick()
        Users.Close()
        UI.OnForm(Of frmLogin)(Sub(F)
                                   F.UserCode.Text = "CLERK"
                                   F.UserPass.Text = "pw1"
                                   F.btnLogin.PerformClick()
                                   If F.Visible Then F.btnExit.PerformClick()
                               End Sub)
        UI.OnForm(Of MDI)(Sub(F) F.Close())
        LoadingAPI.Main()
        Assert.Equal("CLERK", UserLoginName)
        Assert.Equal({"Save it?"}, UI.Alerts)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndTheFormStays()
        GetConnValue()
        Dim StillOpen As Boolean
        UI.OnForm(Of frmLogin)(Sub(F)
                                   F.UserCode.Text = "ADMIN"
                                   F.UserPass.Text = "nope"
                                   F.btnLogin.PerformClick()
                                   StillOpen = F.Visible
                                   F.btnExit.PerformClick()
                               End Sub)
        Assert.Equal(DialogResult.Cancel, New frmLogin().ShowDialog())
        Assert.True(StillOpen)
        Assert.Equal({"Invalid User Code or Password!"}, UI.Alerts)
    End Sub

    <Fact>
    Public Sub ConfigurationSavedIsWhatGetConnValueReadsNext()
        Dim Config As frmConfig = UI.Open(Of frmConfig)()
        Assert.Equal(Db.Folder, Config.DGV.Rows(0).Cells("DBServer").Value)
        Config.DGV.Rows(0).Cells("CounterCode").Value = "Till 9"
        Config.btnSave.PerformClick()
        Config.btnExit.PerformClick()
        GetConnValue()
        Assert.Equal("Till 9", CounterCode)
        Assert.Single(UI.Alerts)
    End Sub
End Class
