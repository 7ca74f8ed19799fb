Imports PurchaseOrderSystem.SystemFunction
''' <summary>
''' Entry screen for one purchase order, backed by a cPOHeader. LoadInformation fills the header
''' controls and the line grid from FetchById; editing a line recalculates its amount and the PO
''' total. SaveAction copies the controls and the non-blank grid rows into pPO, inserts or updates
''' according to strState, then passes each line's price to its stock. IsCalculating is shared state
''' that stops grid changes made by code from starting the recalculation again.
''' </summary>
Public Class frmPOEntry
    Dim pPO As New cPOHeader
    ''' <summary>
    ''' "add" makes SaveAction insert; any other value updates the PO whose id is in POHId.
    ''' </summary>
    Public strState As String = "add"
    Dim IsCalculating As Boolean = False

    Private Sub frmPOEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadVendorCombo()
    End Sub

    Private Sub LoadVendorCombo()
        ' Load and LoadInformation both call this, and the vendor list and grid columns must be
        ' added only once; a filled vendor list marks that it has already run.
        If POHVendorCode.Items.Count > 0 Then Exit Sub
        DR = GetDataReader("SELECT VendorCode FROM VendorMaster Order by VendorCode")
        Do While DR.Read()
            POHVendorCode.Items.Add(DR("VendorCode"))
        Loop
        DR.Close()
        With DGVLines
            .Columns.Add("PODStockCode", "Stock Code")
            .Columns.Add("PODDesc", "Description")
            .Columns.Add("PODUOM", "UOM")
            .Columns.Add("PODQty", "Quantity")
            .Columns.Add("PODUnitPrice", "Unit Price")
            .Columns.Add("PODAmount", "Amount")
            .Columns("PODDesc").Width = 200
            .Columns("PODAmount").ReadOnly = True
        End With
    End Sub

    Sub LoadInformation(ByVal strParentId As String)
        LoadVendorCombo()
        With pPO
            If .FetchById(strParentId) Then
                POHId.Text = .POHId
                POHNo.Text = .POHNo
                POHDate.Value = CDate(.POHDate)
                POHVendorCode.Text = .POHVendorCode
                POHCurrencyCode.Text = .POHCurrencyCode
                POHStatus.Text = .POHStatus
                POHRemark.Text = .POHRemark
                ' IsCalculating keeps each Rows.Add from triggering the recalculation, and the
                ' stored POHAmount is shown rather than a re-summed total.
                IsCalculating = True
                For Each Line As String() In .Lines
                    DGVLines.Rows.Add(Line)
                Next
                IsCalculating = False
                POHAmount.Text = StdNum(.POHAmount, 2)
            End If
        End With
    End Sub

    '/// a stock code typed in fills its line; amount is quantity times unit price
    Private Sub DGVLines_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVLines.CellValueChanged
        ' A negative row index is a header cell. Setting IsCalculating here also keeps the cell
        ' writes below from calling this handler again.
        If IsCalculating Or e.RowIndex < 0 Then Exit Sub
        IsCalculating = True
        With DGVLines.Rows(e.RowIndex)
            If DGVLines.Columns(e.ColumnIndex).Name = "PODStockCode" Then
                Dim pStock As New cStockMaster
                If pStock.FetchByCode(.Cells("PODStockCode").Value & "") Then
                    .Cells("PODDesc").Value = pStock.StockDesc
                    .Cells("PODUOM").Value = pStock.StockUOM
                    .Cells("PODUnitPrice").Value = pStock.StockUnitPrice
                End If
            End If
            ' Amount is Val(quantity) times Val(unit price): 3 and 12.5 give 37.5 before StdNum,
            ' and a blank cell counts as 0. This runs for a change in any column, including a
            ' stock code fill that brings a new unit price.
            .Cells("PODAmount").Value = StdNum(Val(.Cells("PODQty").Value & "") * Val(.Cells("PODUnitPrice").Value & ""), 2)
        End With
        ' The total is summed again from every row instead of adjusted, so it also reflects rows
        ' whose values were just cleared.
        Dim Total As Double = 0
        For Each Row As DataGridViewRow In DGVLines.Rows
            Total += Val(Row.Cells("PODAmount").Value & "")
        Next
        POHAmount.Text = StdNum(Total, 2)
        IsCalculating = False
    End Sub

    ' A value typed into the new row is committed after CellEndEdit, and without CellValueChanged.
    Private Sub DGVLines_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVLines.CellEndEdit
        ' BeginInvoke posts the recalculation to run after the edit has been committed, reusing
        ' the CellValueChanged handler with the same arguments. When both events fire, the
        ' recalculation simply runs twice.
        BeginInvoke(New Action(Of Object, DataGridViewCellEventArgs)(AddressOf DGVLines_CellValueChanged), sender, e)
    End Sub

    Private Sub SaveAction()
        If strState = "add" Then
            If Alert("Save it?", 2) = False Then Exit Sub
        Else
            If Alert("Update it?", 2) = False Then Exit Sub
        End If

        Dim strNewId As String = ""
        With pPO
            ' Emptying pPO's Lines here means only the grid's current rows are saved.
            .ClearRecord()
            ' Only the date part is kept; it is stored as text and turned back with CDate when the
            ' SQL runs.
            .POHDate = POHDate.Value.Date
            .POHVendorCode = POHVendorCode.Text
            .POHCurrencyCode = POHCurrencyCode.Text
            .POHStatus = POHStatus.Text
            .POHAmount = POHAmount.Text
            .POHRemark = POHRemark.Text
            For Each Row As DataGridViewRow In DGVLines.Rows
                ' Skips the grid's new-row placeholder and any row with a blank stock code, so a
                ' row holding only a quantity is not saved.
                If Not Row.IsNewRow AndAlso Trim(Row.Cells("PODStockCode").Value & "") <> "" Then
                    .Lines.Add(New String() {Row.Cells("PODStockCode").Value & "", Row.Cells("PODDesc").Value & "", Row.Cells("PODUOM").Value & "", _
                        Row.Cells("PODQty").Value & "", Row.Cells("PODUnitPrice").Value & "", Row.Cells("PODAmount").Value & ""})
                End If
            Next

            If strState = "add" Then
                If Not .InsertRecord(strNewId) Then Exit Sub
                POHId.Text = strNewId
                POHNo.Text = .POHNo
            Else
                ' POHNo is taken from the screen because UpdateRecord does not set it and
                ' UpdateLastPrice below needs it.
                .POHNo = POHNo.Text
                If Not .UpdateRecord(POHId.Text) Then Exit Sub
            End If

            ' Each line's price becomes its stock's last price.
            Dim pStock As New cStockMaster
            For Each Line As String() In .Lines
                ' Line(4) is the unit price text. This loop is reached only after a successful
                ' insert or update, because both failure paths leave the method first.
                pStock.UpdateLastPrice(Line(0), Line(4), .POHNo)
            Next
        End With
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveAction()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub
End Class
