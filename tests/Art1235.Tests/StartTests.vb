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

    <Fact>
    Public Sub ProbeMsgBox()
        Using form = StartForm()
            Dim r As MsgBoxResult
            Dim t = Answer(Sub() r = MsgBox("hello there", MsgBoxStyle.OkCancel, "cap"), Sub(d) d.DialogResult = DialogResult.Cancel)
            Console.WriteLine("TEXT=" & t & " R=" & r.ToString())
        End Using
    End Sub
End Class
