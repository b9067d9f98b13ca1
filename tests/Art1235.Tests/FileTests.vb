''' <summary>
''' Saving and opening: panel files, XML name directories and files that are neither.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' Root element of a name directory; a file with another root, as in the last test, is refused.
    ''' </summary>
    Private Const Names As String = "<DSTypedNames>{0}</DSTypedNames>"

    ''' <summary>
    ''' Writes a temporary name directory of count names, User 1 to User count, each in a Utente
    ''' element inside its own Name element; count 2 gives two such Name elements in order.
    ''' </summary>
    Private Shared Function NameDirectory(ByVal count As Integer) As String
        Return TempFile(String.Format(Names, String.Concat(Enumerable.Range(1, count).Select(Function(i) "<Name><Utente>User " & i & "</Utente></Name>"))))
    End Function

    <Fact>
    Public Sub SaveWritesEveryPanelAndOpenBringsThemBackWithTheFont()
        Dim path = IO.Path.GetTempFileName()
        Using form = StartForm()
            ' Pressing save before anything else must produce no message text; any window it opens
            ' is closed unanswered.
            Assert.Null(Answer(Sub() form.btnSaveFile.PerformClick(), Sub(d) d.Close()))
            form.BtnNewFile.PerformClick()
            form.fontDialog.Font = New Font(FontFamily.GenericSansSerif, 12)
            form.fontDialog.Color = Color.Blue
            ' The font dialog is confirmed with OK, so the 12-point blue font reaches the labels
            ' and is saved with the panels.
            Answer(Sub() form.btnFont.PerformClick(), Sub(d) d.DialogResult = DialogResult.OK)
            AddPanel(form, "A" & vbCrLf & "B", "C", "D", "E", "F", "G")
            AddPanel(form, "Bell")
            form.saveFileDialog.FileName = path
            ' FileOk is raised directly, as if the user confirmed the path, and the title then
            ' carries the file's name.
            Raise(form.saveFileDialog, "OnFileOk", New ComponentModel.CancelEventArgs())
            Assert.Equal("Art1235 - " & IO.Path.GetFileName(path), form.Text)
        End Using
        Dim saved = IO.File.ReadAllText(path)
        ' The two-line label is stored with its CR LF written as the character references
        ' &#xD;&#xA; inside the attribute, so the line break survives reopening.
        Assert.Contains("TextCartellinoA=""A&#xD;&#xA;B""", saved)
        Assert.Contains("TextCartellinoA=""Bell""", saved)
        ' The font is saved in its text form, as in the FontType string of the next test, and its
        ' Size=12 part is checked here.
        Assert.Contains("Size=12", saved)

        Using form = StartForm()
            ' A fresh form opens the file with no message, shows the first of the two panels, and
            ' puts the saved font and colour back into the dialog and the labels.
            Assert.Null(OpenFile(form, path))
            Assert.Equal(2, form.treeViewPulsantiere.Nodes.Count)
            Assert.Equal("A" & vbCrLf & "B", form.DatasetPulsantiere.Pulsantiera(0).TextCartellinoA)
            Assert.Equal("1/2", form.tBShowCurrRec.Text)
            Assert.Equal("C", form.TBCartellinoB6.Text)
            Assert.Equal(12.0F, form.fontDialog.Font.Size)
            Assert.Equal(Color.Blue, form.fontDialog.Color)
            Assert.Equal(Color.Blue, form.TBCartellinoA1.ForeColor)
            Assert.Equal("Art1235 - " & IO.Path.GetFileName(path), form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFontOfNoWholeSizeIsReportedAndThePanelsStay()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "Bell")
            ' A size of 10.5 is not a whole number, and opening reports it with its own message
            ' rather than the invalid-file one, leaving one panel node that shows Bell.
            form.DatasetPulsantiere.Pulsantiera(0).FontType = "[Font: Name=Serif, Size=10.5, Units=3]"
            Dim path = IO.Path.GetTempFileName()
            form.DatasetPulsantiere.WriteXml(path)
            Dim message = OpenFile(form, path)
            Assert.NotNull(message)
            Assert.NotEqual("The file is neither a panel file nor a valid name directory.", message)
            Assert.Equal(1, form.treeViewPulsantiere.Nodes.Count)
            Assert.Equal("Bell", form.TBCartellinoA1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ANameDirectoryIsPackedSixNamesToAPanel()
        Using form = StartForm()
            ' Fourteen names fill panels six at a time, 1 to 6, 7 to 12 and 13 to 14; the last
            ' panel still counts six labels, with the unused ones empty.
            Assert.Null(OpenFile(form, NameDirectory(14)))
            Dim panels = form.DatasetPulsantiere.Pulsantiera
            Assert.Equal(3, panels.Count)
            Assert.Equal({"User 1", "User 6", "User 7", "User 13", "User 14", ""}, {panels(0).TextCartellinoA, panels(0).TextCartellinoF, panels(1).TextCartellinoA, panels(2).TextCartellinoA, panels(2).TextCartellinoB, panels(2).TextCartellinoC})
            Assert.Equal(6L, panels(2).NumCartellini)

            ' A second directory replaces the panels instead of adding to them: 12 names make
            ' exactly two full panels, ending with User 12.
            Assert.Null(OpenFile(form, NameDirectory(12)))
            Assert.Equal(2, form.DatasetPulsantiere.Pulsantiera.Count)
            Assert.Equal("User 12", form.DatasetPulsantiere.Pulsantiera(1).TextCartellinoF)
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatIsNeitherGivesTheInvalidFileMessage()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "Bell")
            ' The refused file also clears the panel added before, so the tree is left empty.
            Assert.Equal("The file is neither a panel file nor a valid name directory.", OpenFile(form, TempFile("<Other><Thing /></Other>")))
            Assert.Equal(0, form.treeViewPulsantiere.Nodes.Count)
        End Using
    End Sub

End Class
