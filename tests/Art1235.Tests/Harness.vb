<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts FormView as the program shows it and answers the modal windows it opens.
''' </summary>
Friend Module Harness

    Friend Function StartForm() As Art1235.FormView
        Dim form As New Art1235.FormView()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Runs an action that opens a modal window; once the window shows, reply gets it and must
    ''' close it. Returns the window's message text.
    ''' </summary>
    Friend Function Answer(ByVal action As Action, ByVal reply As Action(Of Form)) As String
        Dim text As String = Nothing
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Nothing
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then dialog = f
                                   Next
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   text = MessageText(dialog)
                                   reply(dialog)
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return text
    End Function

    Private Function MessageText(ByVal dialog As Form) As String
        Dim field = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog)))
    End Function

End Module
