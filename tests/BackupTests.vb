''' <summary>
''' Checks the backup form end to end against a test catalog. A backup written to a folder can be
''' restored over later changes. A file that is not a backup is refused without leaving the
''' program's database. A backup to a blank, missing or unwritable folder only raises alerts and
''' writes no file.
''' </summary>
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
        ' A file that is not a backup is refused, and the program stays on its own database.
        Dim Notes As String = IO.Path.Combine(Db.Folder, "notes.bak")
        IO.File.WriteAllText(Notes, "not a backup")
        UI.OnFileDialog(Notes)
        F.btnRestore.PerformClick()
        Assert.Equal("PurchaseOrder", connCatelog)
        Assert.Equal("After", Scalar("Select VendorGroupDesc From VendorGroup"))
        ' These are the backup's success alert and the refused file's alert; the second one's
        ' wording is not pinned, and it is matched as Alerts(1) below.
        Assert.Equal(2, UI.Alerts.Count)
        UI.OnFileDialog(Backup)
        F.btnRestore.PerformClick()
        Application.DoEvents()
        Assert.Equal({"Backup Successful", UI.Alerts(1), "Backup Successful, System Will Automatically Exit"}, UI.Alerts)
        ' The restore leaves the program on Master, so the catalog is set back from the form
        ' before the row is read.
        Assert.Equal("Master", connCatelog)
        connCatelog = F.txtDatabaseName.Text
        RefreshStrConn()
        Assert.Equal("Before", Scalar("Select VendorGroupDesc From VendorGroup"))
    End Sub

    <Fact>
    Public Sub BackupNeedsAFolderThatExistsAndCanBeWritten()
        Dim F As frmBackup = UI.Open(Of frmBackup)()
        F.txtToLocation.Text = ""
        F.btnBackup.PerformClick()
        F.txtToLocation.Text = IO.Path.Combine(Db.Folder, "missing")
        F.btnBackup.PerformClick()
        ' /proc exists but cannot be written, so this third try must alert without reporting
        ' success.
        F.txtToLocation.Text = "/proc"
        F.btnBackup.PerformClick()
        F.Close()
        Assert.Equal(3, UI.Alerts.Count)
        Assert.Equal({"Please Select Location", "Folder Not Exists"}, UI.Alerts.Take(2))
        Assert.NotEqual("Backup Successful", UI.Alerts(2))
        Assert.Empty(IO.Directory.GetFiles(Db.Folder, "*.bak", IO.SearchOption.AllDirectories))
    End Sub
End Class
