Public Class frmConfig
    ' Config.xml's rows; the settings take effect at the next start.
    Private ConfigData As New DataSet

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ConfigData.ReadXml(Application.StartupPath + "\Config.xml")
        DGV.DataSource = ConfigData.Tables(0)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        DGV.EndEdit()
        ConfigData.WriteXml(Application.StartupPath + "\Config.xml")
        Alert("Configuration Saved. It takes effect at the next start.", "1")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
