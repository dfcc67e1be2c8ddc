<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers that stand in for the user: they answer the message boxes that a job shows and let the
''' window manager catch up.
''' </summary>
Module Dialogs

    ''' <summary>Runs the job, answers each message box it shows and returns their captions and texts.</summary>
    Function Answering(job As Action, Optional answer As DialogResult = DialogResult.OK) As List(Of Tuple(Of String, String))
        Dim shown As New List(Of Tuple(Of String, String))
        Dim clicker As New Timer With {.Interval = 100}
        AddHandler clicker.Tick, Sub()
                                     For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                                         shown.Add(Tuple.Create(box.Text, CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))))
                                         box.DialogResult = answer
                                     Next
                                 End Sub
        clicker.Start()
        Try
            job()
        Finally
            clicker.Dispose()
        End Try
        Return shown
    End Function

    Sub Pump()
        For i = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    Sub CloseAllForms()
        For Each openForm In Application.OpenForms.Cast(Of Form).ToArray()
            openForm.Dispose()
        Next
    End Sub
End Module
