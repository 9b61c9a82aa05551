' Stands in for System.Data.OleDb.OleDbConnection (the Access database engine and its Excel driver),
' which Mono does not implement. An .accdb/.mdb Data Source opens as an SQLite file through
' Mono.Data.Sqlite; a workbook (Extended Properties naming Excel) is read with ExcelDataReader into
' an in-memory SQLite database, one table per sheet named Sheet$, columns from the header row.
Imports System.Data.Common
Imports System.IO
Imports ExcelDataReader
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Db As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            If Db IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim b As New DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
            Dim src As String = If(b.ContainsKey("Data Source"), b("Data Source").ToString().Replace("\", "/"), "")
            If src = "" OrElse Not File.Exists(src) Then Throw New FileNotFoundException("Could not find file '" & src & "'.")
            Dim excel As Boolean = b.ContainsKey("Extended Properties") AndAlso b("Extended Properties").ToString().IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0
            Db = New SqliteConnection("Data Source=" & If(excel, ":memory:", src))
            Db.Open()
            If excel Then LoadWorkbook(src)
        End Sub

        Private Sub LoadWorkbook(path As String)
            Using fs = File.OpenRead(path), xr = ExcelReaderFactory.CreateReader(fs)
                Do
                    Dim rows As New List(Of Object())
                    While xr.Read()
                        Dim v(xr.FieldCount - 1) As Object
                        For c = 0 To v.Length - 1
                            v(c) = xr.GetValue(c)
                        Next
                        If v.Any(Function(x) x IsNot Nothing) Then rows.Add(v)
                    End While
                    If rows.Count = 0 Then Continue Do
                    Dim n As Integer = rows(0).Length
                    Dim defs As New List(Of String)
                    For c = 0 To n - 1
                        Dim name As String = If(rows(0)(c), "").ToString()
                        If name = "" Then name = "F" & (c + 1)
                        Dim col As Integer = c
                        Dim vals = rows.Skip(1).Select(Function(r) If(col < r.Length, r(col), Nothing)).Where(Function(x) x IsNot Nothing).ToList()
                        Dim type As String = If(vals.Count > 0 AndAlso vals.All(Function(x) TypeOf x Is DateTime), "DATETIME", If(vals.All(Function(x) TypeOf x Is Double), "DOUBLE", "TEXT"))
                        defs.Add("[" & name & "] " & type)
                    Next
                    Dim table As String = "[" & xr.Name & "$]"
                    Using cmd As New SqliteCommand("CREATE TABLE " & table & " (" & String.Join(", ", defs) & ")", Db)
                        cmd.ExecuteNonQuery()
                    End Using
                    Using cmd As New SqliteCommand("INSERT INTO " & table & " VALUES (" & String.Join(", ", Enumerable.Range(0, n).Select(Function(i) "@p" & i)) & ")", Db)
                        For Each r In rows.Skip(1)
                            cmd.Parameters.Clear()
                            For c = 0 To n - 1
                                Dim x As Object = If(c < r.Length, r(c), Nothing)
                                If x IsNot Nothing AndAlso defs(c).EndsWith(" TEXT") Then x = x.ToString()
                                cmd.Parameters.Add(New SqliteParameter("@p" & c, If(x, DBNull.Value)))
                            Next
                            cmd.ExecuteNonQuery()
                        Next
                    End Using
                Loop While xr.NextResult()
            End Using
        End Sub

        Public Sub Close()
            If Db Is Nothing Then Return
            Db.Dispose()
            Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' The schema Guid is ignored, so every call lists columns with only TABLE_NAME and
        ''' COLUMN_NAME. The real method returns the rowset the Guid names, with many more columns.
        ''' </summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            Dim t As New DataTable()
            t.Columns.Add("TABLE_NAME")
            t.Columns.Add("COLUMN_NAME")
            Dim tables As New List(Of String)
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table', 'view')", Db), r = cmd.ExecuteReader()
                While r.Read()
                    tables.Add(r.GetString(0))
                End While
            End Using
            For Each name In tables
                ' Only the table-name restriction at index 2 is applied; the real Columns rowset
                ' also filters on catalog, schema and column name.
                If restrictions IsNot Nothing AndAlso restrictions.Length > 2 AndAlso restrictions(2) IsNot Nothing AndAlso Not String.Equals(name, restrictions(2).ToString(), StringComparison.OrdinalIgnoreCase) Then Continue For
                Using cmd As New SqliteCommand("PRAGMA table_info([" & name & "])", Db), r = cmd.ExecuteReader()
                    While r.Read()
                        t.Rows.Add(name, r("name"))
                    End While
                End Using
            Next
            Return t
        End Function
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
    End Class
End Namespace
