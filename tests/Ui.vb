''' <summary>
''' Test helper that plays the user while start runs the program's windows. A timer notes the
''' top open form's type name and hands it to the next step; it notes each MessageBox as
''' "caption: text" and closes it; once the steps are done it closes what is still open.
''' </summary>
Friend Module Ui
    Function Run(ByVal start As Action, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim log As New List(Of String)
        Dim i As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If f.GetType().Name = "MessageBoxForm" Then
                                   log.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                   f.Close()
                               ElseIf i < steps.Length Then
                                   log.Add(f.GetType().Name)
                                   Dim stp As Action(Of Form) = steps(i)
                                   i += 1
                                   ' Posted, so that a MessageBox the step opens runs outside this tick.
                                   f.BeginInvoke(Sub() stp(f))
                               Else
                                   log.Add("closed " & f.GetType().Name)
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        start()
        t.Dispose()
        Return log
    End Function
End Module
