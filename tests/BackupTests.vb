Public Class BackupTests
    Inherits OnCatalog

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
    End Sub

    <Fact>
    Public Sub BackupThenRestoreBringsTheRowBack()
        Dim Id As String = ""
        Call New cVendorGroup With {.VendorGroupCode = "LOCAL", .VendorGroupDesc = "Before"}.InsertRecord(Id)
        Dim F As frmBackup = UI.Open(Of frmBackup)()
        F.txtToLocation.Text = Db.Folder
        F.btnBackup.PerformClick()
        Dim Backup As String = IO.Directory.GetFiles(Db.Folder, "*_PurchaseOrder.bak").Single()

        ExecuteSQL("Update VendorGroup Set VendorGroupDesc = 'After'", "")
        UI.OnFileDialog(Backup)
        F.btnRestore.PerformClick()
        Application.DoEvents()
        Assert.Equal({"Backup Successful", "Backup Successful, System Will Automatically Exit"}, UI.Alerts)
        Assert.Equal("Master", connCatelog)
        connCatelog = F.txtDatabaseName.Text
        RefreshStrConn()
        Assert.Equal("Before", Scalar("Select VendorGroupDesc From VendorGroup"))
    End Sub

    <Fact>
    Public Sub BackupNeedsAFolderThatExists()
        Dim F As frmBackup = UI.Open(Of frmBackup)()
        F.txtToLocation.Text = ""
        F.btnBackup.PerformClick()
        F.txtToLocation.Text = IO.Path.Combine(Db.Folder, "missing")
        F.btnBackup.PerformClick()
        F.Close()
        Assert.Equal({"Please Select Location", "Folder Not Exists"}, UI.Alerts)
        Assert.Empty(IO.Directory.GetFiles(Db.Folder, "*.bak", IO.SearchOption.AllDirectories))
    End Sub
End Class
