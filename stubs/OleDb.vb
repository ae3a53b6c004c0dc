' Stand-in for the Access engine behind OLE DB, which Mono lacks: its System.Data.OleDb throws
' NotImplementedException even in New OleDbConnection. These classes keep the names and the members
' that the program calls, and hand the work to SQLite (Mono.Data.Sqlite) on the file named by
' Data Source. The Access SQL that SQLite lacks is rewritten or added as functions below.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Database As SqliteConnection

        Public Sub Open()
            ' Backslashes in the Windows path are read as folder separators.
            Dim file As String = Regex.Match(ConnectionString, "Data Source=([^;]*)").Groups(1).Value.Replace("\", "/")
            Database = New SqliteConnection("Data Source=" & file)
            Database.Open()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ' OLE DB binds by position: values go to the ? marks in the order they were added, and the
        ' names are not used.
        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    ' A Component, as in OLE DB: Dispose releases nothing that a later run of the command needs.
    Public Class OleDbCommand
        Inherits Component

        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        ' Nothing when there is no row.
        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        Friend Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(AccessSql(CommandText), Connection.Database)
            For Each value As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return cmd
        End Function

        ' #m/d/yyyy# literals (month first, as Jet reads them) become 'yyyy-mm-dd' text, the form the
        ' dates are stored in; IsNull(x) becomes (x IS NULL), since ISNULL is a keyword in SQLite.
        Private Shared Function AccessSql(ByVal sql As String) As String
            sql = Regex.Replace(sql, "#(\d+)/(\d+)/(\d+)#", Function(m) String.Format("'{0}-{1:00}-{2:00}'", m.Groups(3).Value, CInt(m.Groups(1).Value), CInt(m.Groups(2).Value)))
            Return Regex.Replace(sql, "IsNull\(([^()]*)\)", "($1 IS NULL)", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return reader.GetString(i)
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly command As OleDbCommand

        Public Sub New(ByVal command As OleDbCommand)
            Me.command = command
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return New SqliteDataAdapter(command.ToSqlite()).Fill(dataSet)
        End Function
    End Class

    ' Access functions that the reports call, over the yyyy-mm-dd dates.
    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class AccessMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return CDate(args(0)).Month
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class AccessYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return CDate(args(0)).Year
        End Function
    End Class

    <SqliteFunction(Name:="MonthName", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class AccessMonthName
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return MonthName(CInt(args(0)))
        End Function
    End Class

    ' Only the 'Medium Date' form is asked for: 12-Mar-24.
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class AccessFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return CDate(args(0)).ToString("dd-MMM-yy")
        End Function
    End Class

    ' The value from the last row of the group.
    <SqliteFunction(Name:="Last", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class AccessLast
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            contextData = args(0)
        End Sub

        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return contextData
        End Function
    End Class

End Namespace
