<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh catalog in a temporary folder for each test, the first user logged in, and a
''' timer that drives the program's dialogs: it answers each frmAlert with OK (or its one button),
''' noting its text in Alerts, and runs the queued steps on the dialogs that the program opens.
''' </summary>
Public Class Catalog
    Implements IDisposable
    Private ReadOnly Root As String = IO.Path.Combine(IO.Path.GetTempPath(), "pos-" & Guid.NewGuid().ToString("N"))
    Public Folder As String

    ''' <summary>Points the program at a new catalog folder under this class's own.</summary>
    Public Sub Apply()
        Folder = IO.Path.Combine(Root, Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        connDataSource = Folder
        connCatelog = "PurchaseOrder"
        connID = "sa"
        connPassword = "sa"
        RefreshStrConn()
        UserLoginName = "ADMIN"
        UI.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.Directory.Exists(Root) Then IO.Directory.Delete(Root, True)
    End Sub
End Class

Public MustInherit Class OnCatalog
    Implements IClassFixture(Of Catalog)
    Protected ReadOnly Db As Catalog

    Protected Sub New(ByVal Db As Catalog)
        Me.Db = Db
        Db.Apply()
    End Sub

    ''' <summary>The value of the first row's column, through DataHandler.</summary>
    Protected Function Scalar(ByVal strSQL As String, ByVal ParamArray Values() As Object) As String
        Dim Table As DataTable = GetDataTable(strSQL, Values)
        If Table.Rows.Count = 0 Then Return Nothing
        Return Table.Rows(0)(0) & ""
    End Function

    Protected Shared Function Find(Of T As Control)(ByVal F As Form, ByVal Name As String) As T
        Return CType(F.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>A search as a user runs it from an enquiry: its Search button, then a field and a keyword on the search form that opens.</summary>
    Protected Shared Sub SearchThrough(Of T As Form)(ByVal Enquiry As Button, ByVal Field As Integer, ByVal Keyword As String)
        UI.OnForm(Of T)(Sub(S)
                            Find(Of ComboBox)(S, "SearchCombo1").SelectedIndex = Field
                            Find(Of TextBox)(S, "SearchText1").Text = Keyword
                            Find(Of Button)(S, "btnSearch").PerformClick()
                        End Sub)
        Enquiry.PerformClick()
    End Sub

    Protected Shared Sub ClickRow(ByVal Grid As DataGridView, ByVal Index As Integer)
        ' As a click on the row: it becomes the current one, then CellClick.
        Grid.CurrentCell = Grid.Rows(Index).Cells(Grid.Columns.Cast(Of DataGridViewColumn).First(Function(C) C.Visible).Index)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(0, Index)})
    End Sub

    ''' <summary>The grid's values of one column, in order.</summary>
    Protected Shared Function Column(ByVal Grid As DataGridView, ByVal Name As String) As String()
        Dim Values As New List(Of String)
        For I As Integer = 0 To Grid.Rows.Count - 1
            If Not Grid.Rows(I).IsNewRow Then Values.Add(Grid.Rows(I).Cells(Name).Value & "")
        Next
        Return Values.ToArray()
    End Function
End Class

Public Class UI
    Public Shared Alerts As New List(Of String)
    Private Shared Steps As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private Shared WithEvents Ticker As New Timer With {.Interval = 50}

    Public Shared Sub Reset()
        Alerts.Clear()
        Steps.Clear()
        Ticker.Start()
    End Sub

    ''' <summary>Runs the step on the next form of type T that the program shows.</summary>
    Public Shared Sub OnForm(Of T As Form)(ByVal [Step] As Action(Of T))
        Steps.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(F) [Step](CType(F, T))))
    End Sub

    ''' <summary>Answers the next file dialog that the program shows with this file, as a user types its name and clicks Open.</summary>
    Public Shared Sub OnFileDialog(ByVal FileName As String)
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Steps.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic),
            Sub(F)
                Dim Dialog As Object = F.GetType().GetField("owner", Flags).GetValue(F)
                CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Dialog), ComboBox).Text = FileName
                CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Dialog), Button).PerformClick()
            End Sub))
    End Sub

    ''' <summary>Shows the form as a user opens it and lets it load.</summary>
    Public Shared Function Open(Of T As {Form, New})() As T
        Dim F As New T
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    Private Shared Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not F.Visible Then Continue For
            If TypeOf F Is frmAlert Then
                Dim A As frmAlert = CType(F, frmAlert)
                If A.Tag IsNot Nothing Then Continue For
                A.Tag = "answered"
                Alerts.Add(A.tmpStr)
                A.BeginInvoke(New Action(Sub() If A.btnOK.Visible Then A.btnOK.PerformClick() Else A.btnConfirm.PerformClick()))
                Exit Sub
            ElseIf Steps.Count > 0 AndAlso F.GetType() Is Steps(0).Key AndAlso F.Tag Is Nothing Then
                Dim [Step] As Action(Of Form) = Steps(0).Value
                Steps.RemoveAt(0)
                F.Tag = "driven"
                ' Run outside the tick, so that the timer can answer the dialogs that the step opens.
                F.BeginInvoke(New Action(Sub() [Step](F)))
                Exit Sub
            End If
        Next
    End Sub
End Class
