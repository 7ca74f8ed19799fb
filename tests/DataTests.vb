''' <summary>
''' Checks the data layer against a test catalog: connection settings read from Config.xml, login, a
''' master record's insert, fetch, update and delete, running numbers, a stock picture stored and
''' read back, and records written back as fetched.
''' </summary>
Public Class DataTests
    Inherits OnCatalog

    Public Sub New(ByVal Db As Catalog)
        MyBase.New(Db)
    End Sub

    <Fact>
    Public Sub GetConnValueTakesTheFirstRowAndListsEveryRow()
        ' Beside the program, which under the test runner is the test host.
        Dim Path As String = Application.StartupPath & "/Config.xml"
        Try
            IO.File.WriteAllText(Path, "<Config><Database><DBServer>" & Db.Folder & "</DBServer><DBName>First</DBName><DBUser>u1</DBUser><DBPass>p1</DBPass><CounterCode>C1</CounterCode><DBTag>Tag 1</DBTag></Database>" &
                "<Database><DBServer>" & Db.Folder & "</DBServer><DBName>Second</DBName><DBUser>u2</DBUser><DBPass>p2</DBPass><CounterCode>C2</CounterCode><DBTag>Tag 2</DBTag></Database></Config>")
            ' The lists are emptied first, so the assertions see only the two databases in this
            ' file.
            ALDBTag.Clear() : ALCatelog.Clear()
            Assert.True(GetConnValue())
            ' Catalog and counter code come from the first Database element only, while the tags
            ' and catalogs of every element are listed in order.
            Assert.Equal("First", connCatelog)
            Assert.Equal("C1", CounterCode)
            Assert.Equal(New Object() {"Tag 1", "Tag 2"}, ALDBTag.ToArray())
            Assert.Equal("Second", ALCatelog(1))
            Assert.Contains("Initial Catalog=First", strConnection)
        Finally
            IO.File.Delete(Path)
        End Try
    End Sub

    <Fact>
    Public Sub LoginChecksCodeAndPassword()
        ' The ADMIN user with password admin is expected in the catalog, and logging in sets
        ' UserLevel to "2"; a wrong password gives False.
        Assert.True(New cLogin().Login("ADMIN", "admin"))
        Assert.Equal("2", UserLevel)
        Assert.False(New cLogin().Login("ADMIN", "wrong"))
    End Sub

    <Fact>
    Public Sub VendorGroupGetsItsNewIdThroughIdentity()
        Dim Group As New cVendorGroup With {.VendorGroupCode = "LOCAL", .VendorGroupDesc = "Local", .VendorGroupIsValid = "1"}
        Dim NewId As String = ""
        Assert.True(Group.InsertRecord(NewId))
        ' The id handed back by InsertRecord must be the one the row got, as read back by its
        ' code.
        Assert.Equal(Scalar("Select VendorGroupId From VendorGroup Where VendorGroupCode = 'LOCAL'"), NewId)

        Dim Fetched As New cVendorGroup
        Assert.True(Fetched.FetchById(NewId))
        Assert.Equal("Local", Fetched.VendorGroupDesc)
        Fetched.VendorGroupDesc = "Local suppliers"
        Assert.True(Fetched.UpdateRecord(NewId))
        Assert.True(Fetched.FetchById(NewId))
        Assert.Equal("Local suppliers", Fetched.VendorGroupDesc)
        Assert.NotEqual("", Fetched.VendorGroupLastUpdateDate)

        Assert.True(Fetched.DeleteRecord(NewId))
        Assert.False(Fetched.FetchById(NewId))
    End Sub

    <Fact>
    Public Sub RunningNumberCountsUp()
        ' Two calls with the same prefix and date give 1 and then 2, so each call takes the next
        ' number.
        Assert.Equal("1", GetRunningNo("PO", Today.ToString()))
        Assert.Equal("2", GetRunningNo("PO", Today.ToString()))
    End Sub

    <Fact>
    Public Sub StockPictureIsStoredThroughTheProcedure()
        Dim Picture As String = IO.Path.Combine(Db.Folder, "pic.bin")
        Dim Bytes() As Byte = {137, 80, 78, 71, 0, 1, 2, 255}
        IO.File.WriteAllBytes(Picture, Bytes)
        Dim Stock As New cStockMaster With {.StockCode = "PIC1", .StockDesc = "With picture", .StockImage = Picture}
        Dim NewId As String = ""
        Assert.True(Stock.InsertRecord(NewId))

        Dim Fetched As New cStockMaster
        Assert.True(Fetched.FetchById(NewId))
        Assert.Equal(Bytes, Fetched.StockPic)
        ' A stock without a picture, fetched next, shows none.
        Assert.True(New cStockMaster With {.StockCode = "PIC2", .StockDesc = "Without"}.InsertRecord(NewId))
        ' The same object is reused, so FetchById must clear the picture left by the previous
        ' fetch.
        Assert.True(Fetched.FetchById(NewId))
        Assert.Null(Fetched.StockPic)
    End Sub

    <Fact>
    Public Sub StockFetchedThenUpdated()
        Dim NewId As String = ""
        Assert.True(New cStockMaster With {.StockCode = "UPD1", .StockDesc = "Before"}.InsertRecord(NewId))
        Dim Stock As New cStockMaster
        Assert.True(Stock.FetchById(NewId))
        Stock.StockDesc = "After"
        ' The update must still save the description with StockImage set to "ISEMPTY".
        Stock.StockImage = "ISEMPTY"
        Assert.True(Stock.UpdateRecord(NewId))
        Assert.Equal("After", Scalar("Select StockDesc From StockMaster Where StockId = ?", NewId))
    End Sub

    <Fact>
    Public Sub VendorUpdatedAsFetchedReadsAgain()
        Dim NewId As String = ""
        Assert.True(New cVendorMaster With {.VendorCode = "V1", .VendorDesc = "Vendor One"}.InsertRecord(NewId))
        Dim Vendor As New cVendorMaster
        Assert.True(Vendor.FetchByCode("V1"))
        Dim Created As String = Vendor.VendorCreateDate
        Vendor.VendorDesc = "Vendor 1"
        Assert.True(Vendor.UpdateRecord(Vendor.VendorId))
        Assert.True(Vendor.FetchById(Vendor.VendorId))
        Assert.Equal("Vendor 1", Vendor.VendorDesc)
        ' The creation date read after the update must equal the one fetched before it, so writing
        ' the fetched record back leaves that date unchanged.
        Assert.Equal(Created, Vendor.VendorCreateDate)
    End Sub
End Class
