''' <summary>
''' Drives the master forms through their buttons, boxes, combo and grid as a user would, against a
''' test catalog, and checks the rows written and the alerts shown, in order. The helpers find
''' controls by name, so a form passed to them must keep btnAdd, btnEdit, btnDelete, btnSearch,
''' cboSearch, txtSearch, DGV and Code and Desc boxes prefixed with its table name. The vendor test
''' registers through UI.OnForm what to do on the entry form before clicking the button that opens
''' it.
''' </summary>
Public Class MasterTests
    Inherits OnCatalog

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
    End Sub

    Private Shared Sub Click(ByVal F As Form, ByVal Name As String)
        Find(Of Button)(F, Name).PerformClick()
    End Sub

    ''' <summary>Add, as a user does on a master form: Add, fill code and description, Save.</summary>
    Private Shared Sub AddRecord(ByVal F As Form, ByVal Prefix As String, ByVal Code As String, ByVal Desc As String)
        Click(F, "btnAdd")
        Find(Of TextBox)(F, Prefix & "Code").Text = Code
        Find(Of TextBox)(F, Prefix & "Desc").Text = Desc
        ' On these forms the button named btnDelete saves an add or edit, so each call raises
        ' "Save it?"; outside those modes it deletes the selected row.
        Click(F, "btnDelete")
    End Sub

    Private Shared Function Search(ByVal F As Form, ByVal Field As Integer, ByVal Keyword As String) As String()
        Find(Of ComboBox)(F, "cboSearch").SelectedIndex = Field
        Find(Of TextBox)(F, "txtSearch").Text = Keyword
        Click(F, "btnSearch")
        Return Column(Find(Of DataGridView)(F, "DGV"), 0)
    End Function

    Private Shared Overloads Function Column(ByVal Grid As DataGridView, ByVal Index As Integer) As String()
        ' Index counts only visible columns, so 0 is the first column a user sees; that column's
        ' name is then passed to the by-name overload.
        Return Column(Grid, Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(C) C.Visible).ElementAt(Index).Name)
    End Function

    ''' <summary>Two records added, one edited, a search by each field, one deleted, on a group-like master form.</summary>
    Private Sub GroupMasterRoundTrip(ByVal F As Form, ByVal Table As String)
        AddRecord(F, Table, "G1", "Group One")
        ' The record just added is listed at once.
        Assert.Equal({"G1"}, Column(Find(Of DataGridView)(F, "DGV"), 0))
        AddRecord(F, Table, "G2", "Group Two")
        Assert.Equal({"G1"}, Search(F, 0, "G1"))
        ' The description "Group Two" is found by "two", so the search ignores case.
        Assert.Equal({"G2"}, Search(F, 1, "two"))

        ' An empty keyword lists both records, G1 then G2, so row 1 below is G2.
        Assert.Equal({"G1", "G2"}, Search(F, 0, ""))
        ClickRow(Find(Of DataGridView)(F, "DGV"), 1)
        Click(F, "btnEdit")
        Find(Of TextBox)(F, Table & "Desc").Text = "Group 2"
        Click(F, "btnDelete")
        Assert.Equal("Group 2", Scalar("Select " & Table & "Desc From " & Table & " Where " & Table & "Code = 'G2'"))

        ClickRow(Find(Of DataGridView)(F, "DGV"), 0)
        Click(F, "btnDelete")
        Assert.Equal({"G2"}, Column(Find(Of DataGridView)(F, "DGV"), 0))
        ' Each add asks "Save it?", the edit asks "Update it?", the delete names the code, and
        ' searches raise no alert.
        Assert.Equal({"Save it?", "Save it?", "Update it?", "Delete 'G1'?"}, UI.Alerts)
        F.Close()
    End Sub

    <Fact>
    Public Sub StockGroupAddEditSearchDelete()
        GroupMasterRoundTrip(UI.Open(Of frmStockGroup)(), "StockGroup")
    End Sub

    <Fact>
    Public Sub StockCategoryAddEditSearchDelete()
        GroupMasterRoundTrip(UI.Open(Of frmStockCategory)(), "StockCategory")
    End Sub

    <Fact>
    Public Sub VendorGroupAddEditSearchDelete()
        GroupMasterRoundTrip(UI.Open(Of frmVendorGroup)(), "VendorGroup")
    End Sub

    <Fact>
    Public Sub BlankOrTakenCodeIsRefused()
        Dim Group As frmStockGroup = UI.Open(Of frmStockGroup)()
        AddRecord(Group, "StockGroup", "", "No code")
        AddRecord(Group, "StockGroup", "TAKEN", "First")
        AddRecord(Group, "StockGroup", "TAKEN", "Second")
        Group.Close()
        Dim Category As frmStockCategory = UI.Open(Of frmStockCategory)()
        AddRecord(Category, "StockCategory", "C1", "")
        Category.Close()
        ' Each save confirms first and validates after. A blank code, a code already used and a
        ' blank category description each add their error after "Save it?". Only the first TAKEN
        ' is stored.
        Assert.Equal({"Save it?", "Group Code can't be blank!", "Save it?", "Save it?", "Group Code Duplicated!", "Save it?", "Category Description can't be blank!"}, UI.Alerts)
        Assert.Equal("1", Scalar("Select Count(*) From StockGroup"))
        Assert.Equal("0", Scalar("Select Count(*) From StockCategory"))
    End Sub

    <Fact>
    Public Sub UserMasterAddEditSearchDelete()
        Dim F As frmUserMaster = UI.Open(Of frmUserMaster)()
        For Each Code As String In {"CLERK", "BOSS"}
            F.btnAdd.PerformClick()
            F.UserCode.Text = Code
            F.UserName.Text = Code.ToLower & " name"
            F.UserPass.Text = "pw"
            F.UserLevel.Text = "MANAGER"
            F.btnDelete.PerformClick()
        Next
        ' The user just added can be edited at once.
        F.btnEdit.PerformClick()
        F.UserLevel.Text = "ADMIN"
        F.btnDelete.PerformClick()
        ' The level text is stored as a code, ADMIN as "2" and MANAGER as "1"; clicking CLERK's
        ' row later shows MANAGER again.
        Assert.Equal("2", Scalar("Select UserLevel From UserMaster Where UserCode = 'BOSS'"))
        Assert.Equal("1", Scalar("Select UserLevel From UserMaster Where UserCode = 'CLERK'"))
        ' The second CLERK is refused as duplicated, and the list below still holds one CLERK.
        F.btnAdd.PerformClick()
        F.UserCode.Text = "CLERK"
        F.btnDelete.PerformClick()
        F.btnExit.PerformClick()

        Assert.Equal({"CLERK"}, Search(F, 0, "CLE"))
        Assert.Equal({"BOSS"}, Search(F, 1, "boss"))
        ' ADMIN was already in the catalog, so three users are listed.
        Assert.Equal({"ADMIN", "BOSS", "CLERK"}, Search(F, 0, ""))
        ClickRow(F.DGV, 2)
        Assert.Equal("MANAGER", F.UserLevel.Text)
        F.btnDelete.PerformClick()
        Assert.Equal({"ADMIN", "BOSS"}, Column(F.DGV, "UserCode"))
        ' BOSS can log in with the password typed on the form.
        Assert.True(New cLogin().Login("BOSS", "pw"))
        Assert.Equal({"Save it?", "Save it?", "Update it?", "Save it?", "User Code Duplicated!", "Delete 'CLERK'?"}, UI.Alerts)
        F.Close()
    End Sub

    <Fact>
    Public Sub VendorMasterThroughEnquiryEntryAndSearch()
        Dim NewId As String = ""
        Call New cVendorGroup With {.VendorGroupCode = "LOCAL", .VendorGroupDesc = "Local"}.InsertRecord(NewId)
        Dim F As frmVendorMasterEnquiry = UI.Open(Of frmVendorMasterEnquiry)()
        For Each Code As String In {"V1", "V2"}
            UI.OnForm(Of frmVendorMasterEntry)(Sub(E)
                                                   E.VendorCode.Text = Code
                                                   E.VendorDesc.Text = "Vendor " & Code
                                                   ' V1 takes the [NONE] choice and V2 the LOCAL group,
                                                   ' and only V2's stored group is checked.
                                                   E.VendorGroup.Text = If(Code = "V2", "LOCAL", "[NONE]")
                                                   E.VendorCity.Text = "Ipoh"
                                                   E.btnSave.PerformClick()
                                               End Sub)
            F.btnAdd.PerformClick()
        Next
        Assert.Equal({"V1", "V2"}, Column(F.DGV, "VendorCode"))
        Assert.Equal("LOCAL", Scalar("Select VendorGroup From VendorMaster Where VendorCode = 'V2'"))

        ' A code already taken is refused, and the entry stays open to be corrected.
        Dim StaysOpen As Boolean
        UI.OnForm(Of frmVendorMasterEntry)(Sub(E)
                                               E.VendorCode.Text = "V1"
                                               E.VendorDesc.Text = "Again"
                                               E.btnSave.PerformClick()
                                               ' Visible is read before Exit, to see that a refused
                                               ' save left the entry form open.
                                               StaysOpen = E.Visible
                                               E.btnExit.PerformClick()
                                           End Sub)
        F.btnAdd.PerformClick()
        Assert.True(StaysOpen)

        ' Clicking the first row picks V1, whose entry form must show the city saved earlier.
        ClickRow(F.DGV, 0)
        UI.OnForm(Of frmVendorMasterEntry)(Sub(E)
                                               Assert.Equal("Ipoh", E.VendorCity.Text)
                                               E.VendorDesc.Text = "First vendor"
                                               E.btnSave.PerformClick()
                                           End Sub)
        F.btnEdit.PerformClick()
        Assert.Equal("First vendor", Scalar("Select VendorDesc From VendorMaster Where VendorCode = 'V1'"))

        ' Each entry holds a search field index, a keyword and the one code expected: code "2",
        ' description "first" regardless of case, and group "LOC".
        For Each Field As Object() In {New Object() {0, "2", "V2"}, New Object() {1, "first", "V1"}, New Object() {2, "LOC", "V2"}}
            SearchThrough(Of frmVendorMasterSearch)(F.btnSearch, Field(0), Field(1))
            Assert.Equal({Field(2)}, Column(F.DGV, "VendorCode"))
        Next

        ' The last search left only V2 in the grid, so Delete acts on it.
        F.btnDelete.PerformClick()
        Assert.Equal({"V1"}, Column(F.DGV, "VendorCode"))
        ' The refused duplicate shows "Stock Code Duplicated!" and then "Add Vendor Failed",
        ' worded as the program writes them, and searching raises no alert.
        Assert.Equal({"Save it?", "Save it?", "Save it?", "Stock Code Duplicated!", "Add Vendor Failed", "Update it?", "Delete V2 ?"}, UI.Alerts)
        F.Close()
    End Sub
End Class
