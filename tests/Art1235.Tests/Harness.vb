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
    ''' Runs an action that opens modal windows; each window that shows is handed to reply, which
    ''' must close it. Returns the first window's message text.
    ''' </summary>
    Friend Function Answer(ByVal action As Action, ByVal reply As Action(Of Form)) As String
        Dim texts As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If dialog.Modal AndAlso answered.Add(dialog) Then
                                           texts.Add(MessageText(dialog))
                                           reply(dialog)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return texts.FirstOrDefault()
    End Function

    ''' <summary>Types the labels on the tab of their panel size and presses its save button.</summary>
    Friend Sub AddPanel(ByVal form As Art1235.FormView, ByVal ParamArray labels() As String)
        Dim tab As Integer = If(labels.Length = 6, 0, If(labels.Length = 3, 1, 2))
        form.tabControl.SelectedIndex = tab
        For i As Integer = 0 To labels.Length - 1
            ' As typed: one line each, whatever line break the platform's text box uses.
            CType(form.tabControl.TabPages(tab).Controls(i), TextBox).Lines = labels(i).Split({vbCrLf}, StringSplitOptions.None)
        Next
        CType(form.tabControl.TabPages(tab).Controls(labels.Length), Button).PerformClick()
    End Sub

    ''' <summary>Raises a control's or dialog's event as the user's action would.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    ''' <summary>The user confirms a file name in the form's open dialog.</summary>
    Friend Function OpenFile(ByVal form As Art1235.FormView, ByVal fileName As String) As String
        form.openFileDialog.FileName = fileName
        Return Answer(Sub() Raise(form.openFileDialog, "OnFileOk", New ComponentModel.CancelEventArgs()), Sub(d) d.Close())
    End Function

    Friend Function TempFile(ByVal content As String) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, content)
        Return path
    End Function

    Private Function MessageText(ByVal dialog As Form) As String
        Dim field = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog)))
    End Function

End Module
