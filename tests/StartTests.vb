''' <summary>
''' Covers program start-up: login, the main window and the connection configuration. The
''' constructor writes a Config.xml pointing at this test's catalog folder and clears the lists that
''' GetConnValue fills, so each test sees only that one entry. Dispose deletes the file again. Tests
''' queue steps for frmLogin and MDI and then run LoadingAPI.Main or show the login form directly,
''' so the queued steps act on the forms that start-up opens.
''' </summary>
Public Class StartTests
    Inherits OnCatalog
    Implements IDisposable

    ' Config.xml beside the program, which under the test runner is the test host.
    Private ReadOnly ConfigPath As String = Application.StartupPath & "/Config.xml"

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
        ' A single database entry whose DBServer is the catalog folder, the same folder that
        ' Catalog.Apply points the program at.
        IO.File.WriteAllText(ConfigPath, "<Config><Database><DBServer>" & Db.Folder & "</DBServer><DBName>PurchaseOrder</DBName><DBUser>sa</DBUser><DBPass>sa</DBPass><CounterCode>C1</CounterCode><DBTag>Purchase Order</DBTag></Database></Config>")
        ' These shared lists keep whatever earlier reads added; the configuration test expects
        ' exactly two tags afterwards.
        ALDataSource.Clear() : ALCatelog.Clear() : ALID.Clear() : ALPassword.Clear() : ALCounterCode.Clear() : ALDBTag.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds and disposes a new instance for each test, so every test starts and ends
        ' with its own file.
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
        ' Closing the main window lets Main return, and the title is captured before the close.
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
        ' This sequence produces one "Save it?" confirmation, and the login that follows finds the
        ' CLERK user.
        Users.btnDelete.PerformClick()
        Users.Close()
        UI.OnForm(Of frmLogin)(Sub(F)
                                   F.UserCode.Text = "CLERK"
                                   F.UserPass.Text = "pw1"
                                   F.btnLogin.PerformClick()
                                   ' A refused login would leave the form visible; Exit then
                                   ' closes it so the test cannot hang.
                                   If F.Visible Then F.btnExit.PerformClick()
                               End Sub)
        UI.OnForm(Of MDI)(Sub(F) F.Close())
        LoadingAPI.Main()
        Assert.Equal("CLERK", UserLoginName)
        Assert.Equal({"Save it?"}, UI.Alerts)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndTheFormStays()
        ' Loads the constructor's Config.xml, because this test shows the login form itself rather
        ' than going through Main.
        GetConnValue()
        Dim StillOpen As Boolean
        UI.OnForm(Of frmLogin)(Sub(F)
                                   F.UserCode.Text = "ADMIN"
                                   F.UserPass.Text = "nope"
                                   F.btnLogin.PerformClick()
                                   StillOpen = F.Visible
                                   F.btnExit.PerformClick()
                               End Sub)
        ' After the refused login and Exit, ShowDialog returns Cancel.
        Assert.Equal(DialogResult.Cancel, New frmLogin().ShowDialog())
        Assert.True(StillOpen)
        Assert.Equal({"Invalid User Code or Password!"}, UI.Alerts)
    End Sub

    <Fact>
    Public Sub ConfigurationTypedIntoTheGridIsWhatGetConnValueReadsNext()
        Dim Config As frmConfig = UI.Open(Of frmConfig)()
        ' Row 0 holds the file's single entry.
        Assert.Equal(Db.Folder, Config.DGV.Rows(0).Cells("DBServer").Value)
        ' As a user types: into the cell's editor, then the current cell moves on, into the new row too.
        Dim TypeCell = Sub(Row As Integer, Name As String, Value As String)
                           ' Moving the current cell ends any edit in progress and commits it, as
                           ' leaving a cell does.
                           Config.DGV.CurrentCell = Config.DGV.Rows(Row).Cells(Name)
                           Config.DGV.BeginEdit(True)
                           Config.DGV.EditingControl.Text = Value
                       End Sub
        TypeCell(0, "CounterCode", "Till 9")
        ' Row 1 is the grid's new row, so typing into it creates a second configuration; each pair
        ' is split on "|".
        For Each Cell As String In {"DBServer|" & Db.Folder, "DBName|Branch", "DBUser|sa", "DBPass|sa", "CounterCode|User2", "DBTag|Branch"}
            TypeCell(1, Cell.Split("|")(0), Cell.Split("|")(1))
        Next
        Config.btnSave.PerformClick()
        Config.btnExit.PerformClick()
        GetConnValue()
        ' CounterCode comes from the first entry, "Till 9", not from the added "User2".
        Assert.Equal("Till 9", CounterCode)
        Assert.Equal({"Purchase Order", "Branch"}, ALDBTag.ToArray())
        ' Exactly one alert is expected across the save and the exit.
        Assert.Single(UI.Alerts)
    End Sub
End Class
