' Provides a form that edits one vendor record through the shared pVendor object. LoadInformation
' fetches a vendor by id and copies its fields into the controls. SaveAction copies the controls
' back into pVendor and then inserts or updates, depending on strState. Because strState starts as
' "add", callers must change it before showing the form for an update to happen. LoadGroupCombo
' fills a combo with vendor group codes from the VendorGroup table.
Imports PurchaseOrderSystem.SystemFunction
Public Class frmVendorMasterEntry
    ''' <summary>
    ''' One instance serves both loading and saving, so a save carries whatever the controls hold at
    ''' that moment.
    ''' </summary>
    Dim pVendor As New cVendorMaster
    Public ID As String = ""
    ''' <summary>
    ''' "add" makes SaveAction insert; any other value makes it update the record keyed by
    ''' VendorID.Text.
    ''' </summary>
    Public strState As String = "add"

    Private Sub frmVendorMasterEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Sub LoadInformation(ByVal strParentCode As String)
        With pVendor
            ' When the fetch fails, the controls keep their current contents.
            If .FetchById(strParentCode) Then
                VendorID.Text = .VendorId
                VendorCode.Text = .VendorCode
                VendorDesc.Text = .VendorDesc
                VendorDesc1.Text = .VendorDesc1

                VendorContactPerson.Text = .VendorContactPerson
                VendorGroup.Text = .VendorGroup
                VendorAdd1.Text = .VendorAdd1
                VendorAdd2.Text = .VendorAdd2
                VendorAdd3.Text = .VendorAdd3
                VendorTel1.Text = .VendorTel1
                VendorTel2.Text = .VendorTel2
                VendorFax.Text = .VendorFax
                VendorEmail.Text = .VendorEmail
                VendorCountry.Text = .VendorCountry
                VendorState.Text = .VendorState
                VendorCity.Text = .VendorCity
                ' Only the text "1" checks the box; any other stored value leaves it unchecked.
                VendorIsValid.Checked = IIf(.VendorIsValid = "1", True, False)

            Else

            End If
        End With
    End Sub

    'Load list into combo box [Vendor Group]
    Public Sub LoadGroupCombo(ByRef TmpCbo As ComboBox)
        ' Items are appended without clearing, so a second call repeats the whole list. "[NONE]"
        ' always comes first and starts selected.
        DR = GetDataReader("SELECT VendorGroupCode FROM VendorGroup Order by VendorGroupCode")
        TmpCbo.Items.Add("[NONE]")
        Do While DR.Read()
            TmpCbo.Items.Add(DR("VendorGroupCode"))
        Loop
        DR.Close()
        TmpCbo.SelectedItem = "[NONE]"

    End Sub

    Private Sub SaveAction()
        If strState = "add" Then
            ' Declining the confirmation exits before pVendor is touched.
            If Alert("Save it?", 2) = False Then Exit Sub
        Else
            If Alert("Update it?", 2) = False Then Exit Sub
        End If

        Dim strNewId As String = ""

        With pVendor
            'Get Info
            .VendorId = VendorID.Text
            .VendorCode = VendorCode.Text
            .VendorDesc = VendorDesc.Text
            .VendorDesc1 = VendorDesc1.Text

            .VendorContactPerson = VendorContactPerson.Text
            .VendorGroup = VendorGroup.Text
            .VendorAdd1 = VendorAdd1.Text
            .VendorAdd2 = VendorAdd2.Text
            .VendorAdd3 = VendorAdd3.Text
            .VendorTel1 = VendorTel1.Text
            .VendorTel2 = VendorTel2.Text
            .VendorFax = VendorFax.Text
            .VendorEmail = VendorEmail.Text
            .VendorCountry = VendorCountry.Text
            .VendorState = VendorState.Text
            .VendorCity = VendorCity.Text
            ' This mirrors the load mapping, so a round trip keeps "1" or "0".
            .VendorIsValid = IIf(VendorIsValid.Checked, "1", "0")

            If strState = "add" Then
                If Not .InsertRecord(strNewId) Then
                    Alert("Add Vendor Failed", "1")
                    Exit Sub
                Else
                    ' The hidden VendorID field takes whatever InsertRecord leaves in strNewId,
                    ' which starts empty.
                    VendorID.Text = strNewId
                End If
            Else
                ' An update relies on VendorID having been filled by LoadInformation.
                If Not .UpdateRecord(VendorID.Text) Then
                    Alert("Update Vendor Failed", "1")
                    Exit Sub
                End If
            End If
        End With
        ' Only a saved vendor closes the form; a declined or failed save leaves it open to correct.
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveAction()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing here discards any unsaved edits without asking.
        Close()
    End Sub
End Class
