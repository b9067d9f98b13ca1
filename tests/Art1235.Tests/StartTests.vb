''' <summary>
''' Checks the main form's start state: its title, tab and tooltip texts, an empty panel tree, and a
''' "0/0" record counter.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTextsAndAnEmptyTree()
        Using form = StartForm()
            Assert.Equal("Art1235", form.Text)
            Assert.Equal("6-button panel", form.tabPage6Btn.Text)
            Assert.Equal("Open a file", form.ToolTip.GetToolTip(form.btnOpen))
            Assert.Equal(0, form.treeViewPulsantiere.Nodes.Count)
            Assert.Equal("0/0", form.tBShowCurrRec.Text)
        End Using
    End Sub

End Class
