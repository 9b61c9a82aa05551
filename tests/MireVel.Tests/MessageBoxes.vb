Imports System.Reflection

''' <summary>
''' Runs a step of a test, answering each MessageBox (or MsgBox) it shows and keeping the texts:
''' a box blocks until it is closed, so a timer started before the step finds and closes it.
''' </summary>
Public Module MessageBoxes

    Public Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" AndAlso f.Visible Then
                        texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.DialogResult = answer
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

    Public Function Closing(action As Action) As List(Of String)
        Return Answering(DialogResult.OK, action)
    End Function
End Module
