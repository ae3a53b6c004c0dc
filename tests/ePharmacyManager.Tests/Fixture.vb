Imports System.Reflection
Imports Mono.Data.Sqlite
Imports e_Pharmacy_Manager.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the tests share: a new database from src/Medicine.sql for each test, opened by the main
' window as the program opens it, and a hand that answers the modal windows the program shows.
Friend Module Fixture
    ' Makes a database holding the given rows and starts the main window on it.
    Sub StartOn(ByVal ParamArray rows() As String)
        Module1.dbPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".accdb")
        Using db As New SqliteConnection("Data Source=" & Module1.dbPath), cmd As New SqliteCommand(IO.File.ReadAllText("Medicine.sql") & String.Join(";", rows), db)
            db.Open()
            cmd.ExecuteNonQuery()
        End Using
        MyProject.Forms.frm_Main = Nothing
        MyProject.Forms.frmContactList = Nothing
        MyProject.Forms.frmDemandList = Nothing
        MyProject.Forms.frm_Reports = Nothing
        MyProject.Forms.frm_Main.Show()
    End Sub

    ' The rows of a query on the test's database, each as its values joined by "|".
    Function Rows(ByVal sql As String) As List(Of String)
        Dim found As New List(Of String)
        Using db As New SqliteConnection("Data Source=" & Module1.dbPath), cmd As New SqliteCommand(sql, db)
            db.Open()
            Dim reader = cmd.ExecuteReader()
            While reader.Read()
                found.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader(i).ToString())))
            End While
        End Using
        Return found
    End Function

    ' Runs the action and answers each modal window that it opens with the reply, after handing it
    ' to read. Returns what each showed: a message box its text, any other window its title.
    Function Modals(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK, Optional ByVal read As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String), answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso answered.Add(x)).ToList()
                                       Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       shown.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                                       If read IsNot Nothing Then read(f)
                                       f.DialogResult = reply
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return shown
    End Function

    ' The rows of a report window, each as its cells joined by "|".
    Function GridRows(ByVal grid As DataGridView) As List(Of String)
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToList()
    End Function
End Module
