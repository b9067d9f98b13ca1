''' <summary>
''' What the main window does with panels: new file, add, new, modify, delete, navigate, alignment,
''' paper types and font.
''' </summary>
Public Class PanelTests

    <Fact>
    Public Sub NewFileClearsEverythingAndUnlocksTheTabs()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "Bell")
            ' Text typed into a box but never saved must also be cleared by the next new file.
            form.TBCartellinoA6.Text = "typed"
            form.BtnNewFile.PerformClick()
            Assert.Equal(0, form.treeViewPulsantiere.Nodes.Count)
            Assert.Equal(0, form.DatasetPulsantiere.Pulsantiera.Count)
            Assert.Equal("", form.TBCartellinoA6.Text)
            Assert.True(form.tabControl.Enabled)
            Assert.Equal("Art1235", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedPanelsBecomeNumberedNodesWithALabelEach()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            ' AddPanel picks the tab by the number of labels: six go on the first tab, three on
            ' the second, one on the third.
            AddPanel(form, "AB" & vbCrLf & "CD", "B", "C", "D", "E", "F")
            AddPanel(form, "Up", "Stop", "Down")
            ' After a save, the label boxes of that tab are emptied for the next panel.
            Assert.Equal("", form.TBCartellinoA3.Text)
            AddPanel(form, "Bell")
            Dim nodes = form.treeViewPulsantiere.Nodes
            ' Panel nodes are numbered from 1 in saving order, and each holds one child node per
            ' label.
            Assert.Equal({"1", "2", "3"}, nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal({6, 3, 1}, nodes.Cast(Of TreeNode)().Select(Function(n) n.Nodes.Count).ToArray())
            ' The node shows the two-line label on one line, with its CR LF as two spaces, while
            ' the row keeps the line break.
            Assert.Equal("AB  CD", nodes(0).Nodes(0).Text)
            Assert.Equal("AB" & vbCrLf & "CD", form.DatasetPulsantiere.Pulsantiera(0).TextCartellinoA)
            ' Only the newest panel's node is expanded, and adding leaves no panel selected, so
            ' the counter reads 0/3.
            Assert.Equal({False, False, True}, nodes.Cast(Of TreeNode)().Select(Function(n) n.IsExpanded).ToArray())
            Assert.Equal("0/3", form.tBShowCurrRec.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NavigationStopsAtTheEndsAndLoadsThePanelReadOnly()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "A", "B", "C", "D", "E", "F")
            AddPanel(form, "Up", "Stop", "Down")
            AddPanel(form, "Bell")
            ' With nothing selected, Previous goes to the first panel; it is loaded read-only and
            ' the tab control is disabled.
            form.btnPrev.PerformClick()
            Assert.Equal("1/3", form.tBShowCurrRec.Text)
            Assert.Equal("A", form.TBCartellinoA6.Text)
            Assert.True(form.TBCartellinoA6.ReadOnly)
            Assert.False(form.tabControl.Enabled)
            ' Previous on the first panel stays at 1/3.
            form.btnPrev.PerformClick()
            Assert.Equal("1/3", form.tBShowCurrRec.Text)
            ' Next selects the tab that fits the panel's size: the 3-button tab for panel 2.
            form.btnNext.PerformClick()
            Assert.Equal(1, form.tabControl.SelectedIndex)
            Assert.Equal("Stop", form.TBCartellinoB3.Text)
            ' Next after Last stays at 3/3.
            form.btnLast.PerformClick()
            form.btnNext.PerformClick()
            Assert.Equal("3/3", form.tBShowCurrRec.Text)
            Assert.Equal("Bell", form.TBCartellinoA1.Text)
            form.btnFirst.PerformClick()
            Assert.Equal("1/3", form.tBShowCurrRec.Text)

            ' A click on a label node is refused; a click on a panel node loads that panel.
            Dim byMouse As New TreeViewCancelEventArgs(form.treeViewPulsantiere.Nodes(1).Nodes(0), False, TreeViewAction.ByMouse)
            Raise(form.treeViewPulsantiere, "OnBeforeSelect", byMouse)
            Assert.True(byMouse.Cancel)
            ' The node is selected in code first, and then AfterSelect is raised as if from the
            ' mouse, which loads that panel read-only.
            form.treeViewPulsantiere.SelectedNode = form.treeViewPulsantiere.Nodes(1)
            Raise(form.treeViewPulsantiere, "OnAfterSelect", New TreeViewEventArgs(form.treeViewPulsantiere.Nodes(1), TreeViewAction.ByMouse))
            Assert.Equal("2/3", form.tBShowCurrRec.Text)
            Assert.Equal("Up", form.TBCartellinoA3.Text)
            Assert.True(form.TBCartellinoA3.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub NewPanelDeselectsAndUnlocks()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "Bell")
            form.btnFirst.PerformClick()
            ' New clears the selection and the labels and lifts the read-only lock, so a panel can
            ' be typed from scratch.
            form.BtnNew.PerformClick()
            Assert.Null(form.treeViewPulsantiere.SelectedNode)
            Assert.True(form.tabControl.Enabled)
            Assert.Equal("", form.TBCartellinoA1.Text)
            Assert.False(form.TBCartellinoA1.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub ModifyOverwritesTheSelectedPanelInsteadOfAddingOne()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "A", "B", "C", "D", "E", "F")
            AddPanel(form, "Bell")
            form.btnFirst.PerformClick()
            ' Modify reopens the selected panel's boxes for editing, on its own 6-button tab.
            form.BtnModify.PerformClick()
            Assert.Equal(0, form.tabControl.SelectedIndex)
            Assert.False(form.TBCartellinoA6.ReadOnly)
            ' Saving three labels now overwrites row 0 with a 3-button panel: the row count stays
            ' 2, NumCartellini becomes 3, the unused labels are emptied and the node gets three
            ' children.
            AddPanel(form, "Up", "Stop", "Down")
            Dim row = form.DatasetPulsantiere.Pulsantiera(0)
            Assert.Equal(2, form.DatasetPulsantiere.Pulsantiera.Count)
            Assert.Equal(3L, row.NumCartellini)
            Assert.Equal({"Up", "", ""}, {row.TextCartellinoA, row.TextCartellinoD, row.TextCartellinoF})
            Assert.Equal(3, form.treeViewPulsantiere.Nodes(0).Nodes.Count)

            ' A label node that the tree itself selects, as on focus, is refused too: a new
            ' panel is added and no row is overwritten.
            form.BtnNew.PerformClick()
            form.treeViewPulsantiere.SelectedNode = form.treeViewPulsantiere.Nodes(1).Nodes(0)
            AddPanel(form, "Gate")
            ' Gate becomes a third row, and Bell's label node gains no child node.
            Assert.Equal({"Up", "Bell", "Gate"}, form.DatasetPulsantiere.Pulsantiera.Select(Function(r) r.TextCartellinoA).ToArray())
            Assert.Equal(0, form.treeViewPulsantiere.Nodes(1).Nodes(0).Nodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRenumbersThePanels()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "One")
            AddPanel(form, "Two")
            AddPanel(form, "Three")
            ' With no panel selected, Delete shows no message at all.
            Assert.Null(Answer(Sub() form.BtnClearCurrent.PerformClick(), Sub(d) d.Close()))

            form.btnFirst.PerformClick()
            form.btnNext.PerformClick()
            ' Cancel on the question keeps all three panels.
            Dim asked = Answer(Sub() form.BtnClearCurrent.PerformClick(), Sub(d) d.DialogResult = DialogResult.Cancel)
            Assert.Equal("Delete the selected panel?", asked)
            Assert.Equal(3, form.treeViewPulsantiere.Nodes.Count)

            ' OK removes the middle row; the nodes are renumbered 1 and 2, and Three now sits
            ' under node 2.
            Answer(Sub() form.BtnClearCurrent.PerformClick(), Sub(d) d.DialogResult = DialogResult.OK)
            Assert.Equal({"One", "Three"}, form.DatasetPulsantiere.Pulsantiera.Select(Function(r) r.TextCartellinoA).ToArray())
            Assert.Equal({"1", "2"}, form.treeViewPulsantiere.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal("Three", form.treeViewPulsantiere.Nodes(1).Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AlignmentAlignsEveryLabelBox()
        Using form = StartForm()
            ' The alignment buttons act on the boxes of every tab at once, even with no panel
            ' open.
            form.RBtnRightAlign.Checked = True
            Assert.Equal(HorizontalAlignment.Right, form.TBCartellinoA6.TextAlign)
            Assert.Equal(HorizontalAlignment.Right, form.TBCartellinoA1.TextAlign)
            form.RBtnLeftAlign.Checked = True
            Assert.Equal(HorizontalAlignment.Left, form.TBCartellinoC3.TextAlign)
        End Using
    End Sub

    <Fact>
    Public Sub PaperTypesLockOrUnlockTheSizeAndPanelOptions()
        Using form = StartForm()
            ' On 3-button paper, both autosize and the Pritetix type can be chosen.
            form.RBCarta3Pulsanti.Checked = True
            Assert.True(form.CBAutoSizeText.Enabled AndAlso form.RbPritetixStandard.Enabled AndAlso form.RbPritetixMetal.Enabled)
            form.RbPritetixMetal.Checked = True
            form.CBAutoSizeText.Checked = True
            ' The two autosize boxes exclude each other: checking one unchecks the other.
            form.CBAutoMinSizeText.Checked = True
            Assert.False(form.CBAutoSizeText.Checked)
            form.CBAutoSizeText.Checked = True
            Assert.False(form.CBAutoMinSizeText.Checked)

            ' Dymo paper keeps autosize but forces the standard Pritetix type and locks both
            ' Pritetix choices.
            form.RBDymo12_3Pulsanti.Checked = True
            Assert.True(form.CBAutoSizeText.Enabled)
            Assert.True(form.RbPritetixStandard.Checked)
            Assert.False(form.RbPritetixStandard.Enabled OrElse form.RbPritetixMetal.Enabled)

            ' Free paper clears and disables both autosize boxes and the Pritetix choice.
            form.RBCartaLibera.Checked = True
            Assert.False(form.CBAutoSizeText.Checked OrElse form.CBAutoSizeText.Enabled)
            Assert.False(form.CBAutoMinSizeText.Checked OrElse form.CBAutoMinSizeText.Enabled)
            Assert.False(form.RbPritetixStandard.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FontOkAppliesToEveryLabelAndCancelChangesNothing()
        Using form = StartForm()
            Dim before = form.TBCartellinoA6.Font
            form.fontDialog.Font = New Font(FontFamily.GenericSerif, 14)
            form.fontDialog.Color = Color.Red
            ' Cancel in the font dialog leaves the very same Font object on the labels.
            Answer(Sub() form.btnFont.PerformClick(), Sub(d) d.DialogResult = DialogResult.Cancel)
            Assert.Same(before, form.TBCartellinoA6.Font)

            ' OK applies the dialog's font and colour to the boxes of every tab and writes the
            ' name and whole size into the description box, as name - 14.
            Answer(Sub() form.btnFont.PerformClick(), Sub(d) d.DialogResult = DialogResult.OK)
            Assert.Equal(14.0F, form.TBCartellinoB3.Font.Size)
            Assert.Equal(Color.Red, form.TBCartellinoA1.ForeColor)
            Assert.Equal(form.fontDialog.Font.Name & " - 14", form.tBFontDescr.Text)
        End Using
    End Sub

End Class
