''' <summary>
''' Builds a vendor search query as text for the caller to read after the form closes; the form runs
''' no query itself. VendorMaster fills the field list and selects the first field. Search leaves
''' the query in strSQL and sets strState True. Cancel sets strState False and leaves strSQL
''' untouched.
''' </summary>
Public Class frmVendorMasterSearch
    ''' <summary>
    ''' Starts False, so closing the form without Search reads as a cancel.
    ''' </summary>
    Public strState As Boolean = False
    Public strSQL As String = ""
    Private Sub frmVendorMasterSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Public Sub VendorMaster()
        SearchCombo1.Items.Add("Vendor Code")
        SearchCombo1.Items.Add("Vendor Desc")
        SearchCombo1.Items.Add("Vendor Group")
        SearchCombo1.SelectedIndex = 0
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        strState = True
        strSQL = ""
        strSQL &= "SELECT"
        strSQL &= " VendorId"
        strSQL &= " ,VendorCode"
        strSQL &= " ,VendorDesc"
        strSQL &= " ,VendorGroup"
        strSQL &= " ,VendorCountry"
        strSQL &= " ,VendorState"
        strSQL &= " ,VendorCity"
        strSQL &= " ,(Case When VendorIsValid = 1 Then 'YES' Else 'NO' End) as VendorIsValid"
        strSQL &= " FROM"
        strSQL &= " VendorMaster"
        ' WHERE 1 = 1 lets whichever filter is chosen start with AND.
        strSQL &= " WHERE 1 = 1 "

        ' With no field selected (index -1) no filter is added. Empty text gives Like '%%'.
        ' Picking Vendor Group and typing AB adds VendorGroup Like '%AB%'.
        Select Case SearchCombo1.SelectedIndex
            Case 0 :
                strSQL = strSQL & " AND VendorCode Like '%" & RpStr(SearchText1.Text & "") & "%' "
            Case 1 :
                strSQL = strSQL & " AND VendorDesc Like '%" & RpStr(SearchText1.Text & "") & "%' "
            Case 2 :
                strSQL = strSQL & " AND VendorGroup Like '%" & RpStr(SearchText1.Text & "") & "%' "
        End Select

        strSQL &= " Order By VendorCode "
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        strState = False
        Me.Close()
    End Sub
End Class
