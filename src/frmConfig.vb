''' <summary>
''' Edits Config.xml through a grid: Load copies the first table's columns and rows into DGV, and
''' Save rebuilds that table from the grid and writes the file back.
''' </summary>
Public Class frmConfig
    ' Config.xml's rows; the settings take effect at the next start. The grid is filled row by row
    ' and read back at Save, as frmPOEntry's lines are.
    Private ConfigData As New DataSet

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ConfigData.ReadXml(Application.StartupPath + "\Config.xml")
        For Each Column As DataColumn In ConfigData.Tables(0).Columns
            DGV.Columns.Add(Column.ColumnName, Column.ColumnName)
        Next
        For Each Row As DataRow In ConfigData.Tables(0).Rows
            DGV.Rows.Add(Row.ItemArray)
        Next
    End Sub

    ''' <summary>
    ''' EndEdit commits a cell still being edited, which would otherwise be left out. The table is
    ''' then cleared and refilled from the grid, skipping the blank new row and any row whose cells
    ''' join to only spaces, such as "" and " ".
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        DGV.EndEdit()
        ConfigData.Tables(0).Rows.Clear()
        For Each Row As DataGridViewRow In DGV.Rows
            Dim Values(DGV.Columns.Count - 1) As String
            For I As Integer = 0 To DGV.Columns.Count - 1
                Values(I) = Row.Cells(I).Value & ""
            Next
            If Not Row.IsNewRow AndAlso Trim(Join(Values, "")) <> "" Then ConfigData.Tables(0).Rows.Add(Values)
        Next
        ConfigData.WriteXml(Application.StartupPath + "\Config.xml")
        Alert("Configuration Saved. It takes effect at the next start.", "1")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
