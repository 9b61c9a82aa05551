' Stands in for System.Data.OleDb.OleDbDataReader (the Access engine's rows), which Mono does not
' implement: it hands on to the Mono.Data.Sqlite reader of the translated command.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly r As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            r = reader
        End Sub

        Public Function Read() As Boolean
            Return r.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return r(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return r(ordinal)
            End Get
        End Property

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return r.IsDBNull(ordinal)
        End Function

        Public Function GetValue(ordinal As Integer) As Object
            Return r.GetValue(ordinal)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            r.Dispose()
        End Sub
    End Class
End Namespace
