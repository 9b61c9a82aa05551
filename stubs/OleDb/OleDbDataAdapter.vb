' Stands in for System.Data.OleDb.OleDbDataAdapter (the Access engine and Excel driver), which Mono
' does not implement. Fill opens a closed connection and closes it again, as the real one does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            Dim con = SelectCommand.Connection
            Dim wasClosed As Boolean = con.State = ConnectionState.Closed
            If wasClosed Then con.Open()
            Try
                Using c = SelectCommand.Translate(), a As New SqliteDataAdapter(c)
                    Return a.Fill(dataTable)
                End Using
            Finally
                If wasClosed Then con.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
