Imports System.Diagnostics
Imports System.Reflection

''' <summary>Steps the screen tests share: the database's answer, a modal dialog, a file picked, a grid click, a registration.</summary>
Public Module Screens

    ''' <summary>The database's answer as sqlite3 prints it, rows on lines (joined by ;), fields split by |.</summary>
    Public Function Query(sql As String) As String
        Dim p = Process.Start(New ProcessStartInfo("sqlite3", "D:/LabDatabase/LabData.accdb """ & sql & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
        Return text.Replace(vbLf, ";")
    End Function

    ''' <summary>Shows a modal dialog through open, and runs steps in it once it shows; steps close it.</summary>
    Public Sub InDialog(dialog As Form, open As Action, steps As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If dialog.Visible Then
                                   t.Stop()
                                   steps()
                               End If
                           End Sub
        t.Start()
        open()
        t.Stop()
    End Sub

    ''' <summary>
    ''' Runs an action, answering each OpenFileDialog it shows with the given file as a user types
    ''' it: its folder and Open first, since the dialog refuses any Open while it stands in a folder
    ''' that does not exist (a deleted last folder, or a missing ~/Desktop). Keeps the messages.
    ''' </summary>
    Public Function Picking(file As String, action As Action) As List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If f.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm" AndAlso f.Visible Then
                        Dim name = f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                        Dim open = f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open")
                        name.Text = Path.GetDirectoryName(file)
                        open.PerformClick()
                        name.Text = file
                        open.PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            Return MessageBoxes.Closing(action)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Function

    Public Sub ClickRow(grid As DataGridView, row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>A registration saved through main's Entry item (Patient_Entry).</summary>
    Public Sub Register(name As String)
        Dim pe = MireVel.My.MyProject.Forms.Patient_Entry
        InDialog(pe, Sub() MireVel.My.MyProject.Forms.main.ToolStripMenuItem2.PerformClick(),
                 Sub()
                     pe.txtname.Text = name
                     pe.btnsave.PerformClick()
                     pe.btnclose.PerformClick()
                 End Sub)
    End Sub
End Module
