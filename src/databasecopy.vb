Imports System.IO
Public Class databasecopy
    ''' <summary>
    ''' Runs once when the form loads, so it first ensures the destination folder exists and then
    ''' either copies the database or clears away the source.
    ''' </summary>
    Private Sub databasecopy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim database As String = "C:\Windows\Database\LabData.mdb"
            Dim newdatabase As String = "D:\LabDatabase\LabData.mdb"
            Dim directory1 As String = "C:\Windows\Database"


            If Not Directory.Exists("D:\LabDatabase") Then
                Directory.CreateDirectory("D:\LabDatabase")
                MsgBox("Database Directory Created Successfully")
            End If

            ' Copies only when the source exists and no copy is there yet, so the copy is never
            ' overwritten.
            If File.Exists(database) = True And File.Exists(newdatabase) = False Then
                File.Copy(database, newdatabase)
                MsgBox("Database File Created Successfully")

            Else
                ' Reached on a later load once the copy exists, or when the source is missing; any
                ' error here is swallowed, including the one from deleting a folder that is not
                ' empty.
                Try
                    File.Delete(database)
                    Directory.Delete(directory1)
                Catch
                End Try

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
