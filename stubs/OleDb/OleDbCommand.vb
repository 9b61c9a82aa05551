' Stands in for System.Data.OleDb.OleDbCommand, OleDbParameter, OleDbParameterCollection and
' OleDbType (the Access engine behind them), which Mono does not implement. The command runs on
' SQLite after the Access SQL the program uses is translated: "?" and "@name" placeholders bind by
' position in the order the parameters were added, "DELETE * FROM t" is "DELETE FROM t", and
' "INSERT INTO t SELECT * FROM s ..." appends the columns of s that t has, matched by name.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Translate().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c = Translate()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using c = Translate()
                Return c.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Friend Function Translate() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Db Is Nothing Then Throw New InvalidOperationException("The command requires an open and available Connection.")
            Dim db = Connection.Db
            Dim text As String = Regex.Replace(CommandText, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim m = Regex.Match(text, "^\s*INSERT\s+INTO\s+(\[[^\]]+\]|\w+)\s+SELECT\s+\*\s+FROM\s+(\[[^\]]+\]|\w+)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                Dim target = ColumnsOf(db, m.Groups(1).Value)
                Dim cols = String.Join(", ", ColumnsOf(db, m.Groups(2).Value).Where(Function(c) target.Contains(c, StringComparer.OrdinalIgnoreCase)).Select(Function(c) "[" & c & "]"))
                text = "INSERT INTO " & m.Groups(1).Value & " (" & cols & ") SELECT " & cols & " FROM " & m.Groups(2).Value & m.Groups(3).Value
            End If
            ' Placeholders outside quoted text and [names] become @p0, @p1, ... in order of appearance.
            Dim sb As New StringBuilder()
            Dim n As Integer = 0
            Dim i As Integer = 0
            While i < text.Length
                Dim ch As Char = text(i)
                If ch = "'"c OrElse ch = """"c OrElse ch = "["c Then
                    Dim close As Integer = text.IndexOf(If(ch = "["c, "]"c, ch), i + 1)
                    If close < 0 Then close = text.Length - 1
                    sb.Append(text, i, close - i + 1)
                    i = close + 1
                ElseIf ch = "?"c OrElse ch = "@"c Then
                    sb.Append("@p" & n)
                    n += 1
                    i += 1
                    If ch = "@"c Then
                        While i < text.Length AndAlso (Char.IsLetterOrDigit(text(i)) OrElse text(i) = "_"c)
                            i += 1
                        End While
                    End If
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Dim cmd As New SqliteCommand(sb.ToString(), db)
            For k = 0 To Math.Min(n, Parameters.List.Count) - 1
                ' A placeholder without a parameter stays unbound, and a Nothing value becomes
                ' DBNull; SQLite reads both as NULL. The Access provider instead fails the command
                ' when a required value is missing.
                cmd.Parameters.Add(New SqliteParameter("@p" & k, If(Parameters.List(k).Value, DBNull.Value)))
            Next
            Return cmd
        End Function

        Private Shared Function ColumnsOf(db As SqliteConnection, table As String) As List(Of String)
            Dim cols As New List(Of String)
            Using c As New SqliteCommand("PRAGMA table_info(" & table & ")", db), r = c.ExecuteReader()
                While r.Read()
                    cols.Add(r("name").ToString())
                End While
            End Using
            Return cols
        End Function
    End Class

    Public Enum OleDbType
        VarWChar = 202
    End Enum

    Public Class OleDbParameter
        Public Property OleDbType As OleDbType
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly List As New List(Of OleDbParameter)

        Public Function Add(value As OleDbParameter) As OleDbParameter
            List.Add(value)
            Return value
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            ' The name is dropped here, while the real collection stores it as ParameterName;
            ' binding is by position either way, as in OleDb.
            Return Add(New OleDbParameter() With {.Value = value})
        End Function
    End Class
End Namespace
