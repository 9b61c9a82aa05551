Imports System.Diagnostics

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A working folder of its own for one test, holding D:/LabDatabase/LabData.accdb made afresh
''' from src/LabData.sql, as the start command makes it. The folder is the current directory
''' until Dispose, which also closes every form the test left open.
''' </summary>
Public Class Workspace
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mirevel-test-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly previous As String = Environment.CurrentDirectory

    Public Sub New()
        Dim dbFolder = Path.Combine(Folder, "D:", "LabDatabase")
        Directory.CreateDirectory(dbFolder)
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo("sqlite3", """" & Path.Combine(dbFolder, "LabData.accdb") & """") With {
            .UseShellExecute = False, .RedirectStandardInput = True}
        p.Start()
        p.StandardInput.Write(File.ReadAllText(SourceFile("src", "LabData.sql")))
        p.StandardInput.Close()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New InvalidOperationException("sqlite3 could not make the database")
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>A file of the checkout, found above the test's output folder.</summary>
    Public Shared Function SourceFile(ParamArray parts As String()) As String
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While dir IsNot Nothing
            Dim candidate = Path.Combine(dir.FullName, Path.Combine(parts))
            If File.Exists(candidate) Then Return candidate
            dir = dir.Parent
        End While
        Throw New FileNotFoundException(Path.Combine(parts))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Environment.CurrentDirectory = previous
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
