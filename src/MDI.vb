''' <summary>
''' Main window of the application, hosting blank numbered child windows and a menu. Child windows
''' come from ShowNewForm, which numbers them with a shared counter; the Window menu handlers
''' arrange or close whatever is in MdiChildren at that moment. The module menus each create one
''' screen, show it modally, and dispose it when it closes, so no screen instance outlives its menu
''' click. Exit ends the whole application rather than just closing this form.
''' </summary>
Public Class MDI
#Region "Form Attributes"
    ''' <summary>
    ''' Counts child windows created by ShowNewForm and is never decremented when a child closes, so
    ''' titles keep rising: open three, close one, open another and the new one is "Window 4".
    ''' </summary>
    Private m_ChildFormNumber As Integer = 0
#End Region

#Region "Form Event Control"
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Create a new instance of the form and make it the MDI child.
        Dim ChildForm As New System.Windows.Forms.Form
        ' Assigning MdiParent before Show places the form inside this window and adds it to
        ' MdiChildren, which is what the layout and close-all handlers work on.
        ChildForm.MdiParent = Me
        ' Incremented before the title is built, so the first child is "Window 1" rather than
        ' "Window 0".
        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber
        ChildForm.Show()

    End Sub
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Application.Exit asks every open form, including the MDI children, to close and ends the
        ' message loop; a form that cancels its FormClosing event can stop that.
        Application.Exit()
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub
    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ArrangeIcons only moves minimized children, lining up their icons along the bottom of
        ' the client area; restored windows are left where they are.
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        ' MdiChildren returns a new array on each read, so children closing during the loop do not
        ' alter what is being enumerated; a child that cancels its closing stays open.
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub
    Private Sub MDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub StockMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockMasterToolStripMenuItem.Click
        ' ShowDialog blocks until the form closes and does not make it an MDI child, so these
        ' forms never appear in MdiChildren or in the window layouts. A closed dialog is only
        ' hidden, so each is disposed after use.
        Dim frmStockMasterEnquiry As New frmStockMasterEnquiry
        With frmStockMasterEnquiry
            ' The DialogResult returned here is discarded, so the menu does nothing different
            ' whether the user confirmed or cancelled the screen.
            .ShowDialog()
            .Dispose()
        End With
        ' After Dispose the instance is unusable; clearing the variable only drops the local
        ' reference and has no further effect on the form.
        frmStockMasterEnquiry = Nothing
    End Sub
    Private Sub StockGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockGroupToolStripMenuItem.Click
        Dim frmStockGroup As New frmStockGroup
        With frmStockGroup
            .ShowDialog()
            .Dispose()
        End With
        frmStockGroup = Nothing
    End Sub
    Private Sub StockCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockCategoryToolStripMenuItem.Click
        Dim frmStockCategory As New frmStockCategory
        With frmStockCategory
            .ShowDialog()
            .Dispose()
        End With
        frmStockCategory = Nothing
    End Sub
    Private Sub VendorGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendorGroupToolStripMenuItem.Click
        Dim frmVendorGroup As New frmVendorGroup
        With frmVendorGroup
            .ShowDialog()
            .Dispose()
        End With
        frmVendorGroup = Nothing
    End Sub
    Private Sub VendorMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendorMasterToolStripMenuItem.Click
        Dim frmVendorMaster As New frmVendorMasterEnquiry
        With frmVendorMaster
            .ShowDialog()
            .Dispose()
        End With
        frmVendorMaster = Nothing
    End Sub
    Private Sub PurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseOrderToolStripMenuItem.Click
        ' Purchase orders are opened through their enquiry screen, in the same create, show,
        ' dispose order as the master screens.
        Dim frmPO As New frmPOEnquiry
        With frmPO
            .ShowDialog()
            .Dispose()
        End With
        frmPO = Nothing
    End Sub
    Private Sub SystemConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemConfigurationToolStripMenuItem.Click
        Dim frmConfig As New frmConfig
        With frmConfig
            ' While this dialog is open the MDI menu cannot be used, so only one configuration
            ' screen can exist at a time.
            .ShowDialog()
            .Dispose()
        End With
        frmConfig = Nothing
    End Sub
    Private Sub UserMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserMasterToolStripMenuItem.Click
        Dim frmUserMaster As New frmUserMaster
        With frmUserMaster
            .ShowDialog()
            .Dispose()
        End With
        frmUserMaster = Nothing
    End Sub
    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        Dim frmBackup As New frmBackup
        With frmBackup
            .ShowDialog()
            .Dispose()
        End With
        frmBackup = Nothing
    End Sub
    Private Sub MasterReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterReportsToolStripMenuItem.Click
        Dim frmMasterReport As New frmReportMaster
        With frmMasterReport
            .ShowDialog()
            .Dispose()
        End With
        frmMasterReport = Nothing
    End Sub
    Private Sub PurchaseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseToolStripMenuItem1.Click
        ' Report screens follow the same pattern; a new report form is built on every click, so
        ' nothing chosen in the previous one is kept.
        Dim frmPurchaseReports As New frmReportPurchase
        With frmPurchaseReports
            .ShowDialog()
            .Dispose()
        End With
        frmPurchaseReports = Nothing
    End Sub
#End Region
End Class
