' Loads a file into the button-panel dataset, lists its rows in a tree, and lets the user browse,
' view, unlock, clear and delete those rows; it also sizes text for printing. A file is first read
' as DatasetPulsantiere. If that yields no rows, the same file is read as DatasetNomiRubrica and
' its names are packed six to a row. FillTreeViewPulsantiere then builds one root node per
' Pulsantiera row, in order, so a root node's Index is also its row index. LoadCurrentRecord, the
' navigation buttons and the edit buttons all depend on that, so the tree must be rebuilt after
' every change to the dataset. The two print functions measure text with hidden AutoSize labels to
' choose a font size and a label count.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Collections.Generic
Imports System.IO
Imports System.Xml
Partial Public Class FormView
    Inherits System.Windows.Forms.Form

    #Region " Form Events "

    ''' <summary>
    ''' Makes two attempts at the chosen file; FillTreeViewPulsantiere and the selection of the top
    ''' node run after both, whatever their outcome.
    ''' </summary>
    Private Sub openFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles openFileDialog.FileOk
        Dim rec As Pulsantiere.PulsantieraRow
        ' False while a row has been started but not yet added; it starts True, so an empty name
        ' list adds no row after the loop.
        Dim modNotFull As Boolean = True
        Dim testo As String
        Dim nomeFont As String
        Dim dimensioneFont As String
        Dim coloreFont As String
        Dim appoD As String
        Dim posiz As Integer
        Dim posizfin As Integer
        ' Counts the names placed so far; Mod 6 picks the slot, e.g. the 8th name (numCartellino
        ' 7) goes into slot B of the second row.
        Dim numCartellino As Integer = 0
        Dim xmlSettings As New XmlReaderSettings()
        ' With DTDs prohibited and no resolver, a file that contains a DTD makes the reader throw,
        ' and the Catch below reports it.
        xmlSettings.DtdProcessing = DtdProcessing.Prohibit
        xmlSettings.XmlResolver = Nothing


        ' ClearAll empties both datasets and the tree, so ReadXml fills empty tables instead of
        ' adding to the previous file's rows.
        ClearAll()
        Try
            Using xmlIn As XmlReader = XmlReader.Create(openFileDialog.FileName, xmlSettings)
                DatasetPulsantiere.ReadXml(xmlIn)
            End Using

            DatasetPulsantiere.AcceptChanges()
            If DatasetPulsantiere.Pulsantiera.Count > 0 Then
                ' The first column of the first row is parsed as Font.ToString text, e.g. "[Font:
                ' Name=X, Size=12, Units=3, ...]" gives nomeFont "X" and dimensioneFont "12"; the
                ' +5 skips "Name=" or "Size=", and each value runs up to the next comma.
                testo = DatasetPulsantiere.Pulsantiera.Rows(0)(0).ToString
                posiz = testo.IndexOf("Name=") + 5
                posizfin = testo.IndexOf(",", posiz)
                nomeFont = testo.Substring(posiz, posizfin - posiz)
                posiz = testo.IndexOf("Size=") + 5
                posizfin = testo.IndexOf(",", posiz)
                dimensioneFont = testo.Substring(posiz, posizfin - posiz)
                ' The second column is parsed as Color.ToString text, e.g. "Color [Red]" gives
                ' "Red", the text between the brackets, which is passed to Color.FromName.
                appoD = DatasetPulsantiere.Pulsantiera.Rows(0)(1)
                posiz = appoD.IndexOf("[") + 1
                posizfin = appoD.IndexOf("]", posiz)
                coloreFont = appoD.Substring(posiz, posizfin - posiz)
                ' A fractional size such as "8.25" makes Convert.ToInt32 throw; the rows are
                ' already loaded by then, so only the font restore is skipped.
                fontDialog.Font = New Font(nomeFont, Convert.ToInt32(dimensioneFont))
                fontDialog.Color = Color.FromName(coloreFont)
                LoadFontParameters()
            End If
        Catch err As Exception
            ' Any failure in reading or parsing only shows a message; the code still goes on to
            ' the fallback check and the tree rebuild.
            MsgBox(err.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try

        ' The fallback runs only when the first read left Pulsantiera empty, including when that
        ' read threw before any row was added.
        If DatasetPulsantiere.Pulsantiera.Count = 0 Then
            Try
                Using xmlIn As XmlReader = XmlReader.Create(openFileDialog.FileName, xmlSettings)
                    DatasetNomiRubrica.ReadXml(xmlIn)
                End Using

                DatasetNomiRubrica.AcceptChanges()
                If DatasetNomiRubrica.Name.Count > 0 Then
                    For Each rowNomi As DSTypedNames.NameRow In DatasetNomiRubrica.Name.Rows
                        ' Every sixth name starts a new row; slots B to F start blank, so the
                        ' unfilled slots of a final partial row stay empty strings.
                        If numCartellino Mod 6 = 0 Then
                            modNotFull = False
                            rec = DatasetPulsantiere.Pulsantiera.NewRow()
                            ' The row's text is its 1-based position among the rows, e.g. 3 when
                            ' two rows have already been added.
                            rec.TextPulsantiera = DatasetPulsantiere.Pulsantiera.Count + 1
                            rec.FontType = fontDialog.Font.ToString
                            rec.FontColor = fontDialog.Color.ToString
                            ' Rows built from names always claim six slots, so they open in the
                            ' six-slot tab and get six child nodes even when some slots are blank.
                            rec.NumCartellini = 6
                            rec.TextCartellinoA = rowNomi.Utente
                            rec.TextCartellinoB = ""
                            rec.TextCartellinoC = ""
                            rec.TextCartellinoD = ""
                            rec.TextCartellinoE = ""
                            rec.TextCartellinoF = ""
                        ElseIf numCartellino Mod 6 = 1 Then
                            rec.TextCartellinoB = rowNomi.Utente
                        ElseIf numCartellino Mod 6 = 2 Then
                            rec.TextCartellinoC = rowNomi.Utente
                        ElseIf numCartellino Mod 6 = 3 Then
                            rec.TextCartellinoD = rowNomi.Utente
                        ElseIf numCartellino Mod 6 = 4 Then
                            rec.TextCartellinoE = rowNomi.Utente
                        ElseIf numCartellino Mod 6 = 5 Then
                            rec.TextCartellinoF = rowNomi.Utente
                            ' The row is added only after slot F is filled; modNotFull then goes
                            ' back to True so that the same row is not added again after the loop.
                            DatasetPulsantiere.Tables("Pulsantiera").BeginLoadData()
                            DatasetPulsantiere.Tables("Pulsantiera").Rows.Add(rec)
                            DatasetPulsantiere.Tables("Pulsantiera").EndLoadData()
                            DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()
                            modNotFull = True
                        End If
                        numCartellino += 1
                    Next

                    ' Adds the partial row left over at the end, e.g. 8 names give one full row
                    ' inside the loop and, here, a second row with names 7 and 8 in slots A and B.
                    If modNotFull = False Then
                        DatasetPulsantiere.Tables("Pulsantiera").BeginLoadData()
                        DatasetPulsantiere.Tables("Pulsantiera").Rows.Add(rec)
                        DatasetPulsantiere.Tables("Pulsantiera").EndLoadData()
                        DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()
                    End If
                End If
            Catch err As Exception
                MsgBox(err.Message, MsgBoxStyle.Exclamation, Application.ProductName)
            End Try

        End If

        ' On a fresh tree, TopNode is the first root node, or Nothing when there are no rows; the
        ' assignment also raises BeforeSelect with an Unknown action.
        FillTreeViewPulsantiere()
        treeViewPulsantiere.SelectedNode = treeViewPulsantiere.TopNode
        ' No node means no rows came from either read, so the file matched neither format or could
        ' not be read.
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            MsgBox(FormResourceManager.GetString("msgInvalidFile", FormCultureInfo), _
                   MsgBoxStyle.Exclamation, Application.ProductName)
        Else
            treeViewPulsantiere.SelectedNode.ExpandAll()
            ' Loads and shows the first row, since selecting it in code does not pass through
            ' AfterSelect's loading branch.
            LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            RefreshTextBoxCurrentRecord()
            Me.Text = Application.ProductName & " - " & Path.GetFileName(openFileDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from DatasetPulsantiere. Roots are added in row order, which keeps
    ''' root Index equal to row index. Each root gets NumCartellini children taken from slots A to F
    ''' in order. CrLf in slot text becomes two spaces, so a multi-line slot still shows as one tree
    ''' line.
    ''' </summary>
    Private Sub FillTreeViewPulsantiere()

        treeViewPulsantiere.Nodes.Clear()
        Dim rec As Pulsantiere.PulsantieraRow
        Dim nodeCartellino As Windows.Forms.TreeNode
        Dim nodePulsantiera As Windows.Forms.TreeNode
        For Each rec In DatasetPulsantiere.Pulsantiera.Rows()
            ' GetNodeCount(False) counts root nodes only, so roots are labelled 1, 2, 3 in order
            ' and are renumbered whenever the tree is rebuilt.
            nodePulsantiera = treeViewPulsantiere.Nodes.Add((treeViewPulsantiere.GetNodeCount(False) + 1).ToString)
            ' Only the first NumCartellini slots become children, e.g. 3 shows A, B and C; for any
            ' i of 6 or more no branch matches and no node is added.
            For i As Integer = 0 To rec("NumCartellini") - 1
                If i = 0 Then
                    nodeCartellino = nodePulsantiera.Nodes.Add(rec.TextCartellinoA.Replace(vbCrLf, "  "))
                    nodeCartellino.ImageIndex = 4
                ElseIf i = 1 Then
                    nodeCartellino = nodePulsantiera.Nodes.Add(rec.TextCartellinoB.Replace(vbCrLf, "  "))
                    nodeCartellino.ImageIndex = 4
                ElseIf i = 2 Then
                    nodeCartellino = nodePulsantiera.Nodes.Add(rec.TextCartellinoC.Replace(vbCrLf, "  "))
                    nodeCartellino.ImageIndex = 4
                ElseIf i = 3 Then
                    nodeCartellino = nodePulsantiera.Nodes.Add(rec.TextCartellinoD.Replace(vbCrLf, "  "))
                    nodeCartellino.ImageIndex = 4
                ElseIf i = 4 Then
                    nodeCartellino = nodePulsantiera.Nodes.Add(rec.TextCartellinoE.Replace(vbCrLf, "  "))
                    nodeCartellino.ImageIndex = 4
                ElseIf i = 5 Then
                    nodeCartellino = nodePulsantiera.Nodes.Add(rec.TextCartellinoF.Replace(vbCrLf, "  "))
                    nodeCartellino.ImageIndex = 4
                End If
            Next

            ' The root image follows the slot count: 6, 3 and 1 give images 0, 1 and 2, and any
            ' other count keeps the tree's default image.
            If rec("NumCartellini") = 6 Then
                nodePulsantiera.ImageIndex = 0
            ElseIf rec("NumCartellini") = 3 Then
                nodePulsantiera.ImageIndex = 1
            ElseIf rec("NumCartellini") = 1 Then
                nodePulsantiera.ImageIndex = 2
            End If
        Next
        ' Updates the position counter to match the newly built node count.
        RefreshTextBoxCurrentRecord()
    End Sub

    ''' <summary>
    ''' Loads a row only for keyboard or mouse selections of root nodes; selections made in code are
    ''' loaded by whoever makes them.
    ''' </summary>
    Private Sub treeViewPulsantiere_AfterSelect(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeViewPulsantiere.AfterSelect
        If e.Action = TreeViewAction.ByKeyboard Or e.Action = TreeViewAction.ByMouse Then
            If e.Node.GetNodeCount(False) > 0 Then
                e.Node.ExpandAll()
                LoadCurrentRecord(e.Node.Index)
                RefreshTextBoxCurrentRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nodes without children are labels, and selecting them is cancelled, whether by user action
    ''' or by the control itself. This keeps SelectedNode always a panel node, which callers treat as
    ''' a row index. Collapsing first leaves only the newly selected panel expanded.
    ''' </summary>
    Private Sub treeViewPulsantiere_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeViewPulsantiere.BeforeSelect
        ' Mouse and keyboard selections of a root collapse every node first; the caller then
        ' expands only the new selection.
        If e.Action = TreeViewAction.ByKeyboard Or e.Action = TreeViewAction.ByMouse Then
            If e.Node.GetNodeCount(False) > 0 Then
                treeViewPulsantiere.CollapseAll()
            Else
                e.Cancel = True
            End If
        ElseIf e.Node.GetNodeCount(False) = 0 Then
            e.Cancel = True
        ElseIf e.Action = TreeViewAction.Unknown AndAlso _
               treeViewPulsantiere.SelectedNode Is Nothing AndAlso _
               treeViewPulsantiere.GetNodeCount(False) > 0 AndAlso _
               e.Node Is treeViewPulsantiere.Nodes(0) Then
            ' Reached when code selects the first root while nothing is selected, as
            ' openFileDialog_FileOk and the first press of a navigation button do; the row is
            ' loaded here and then loaded again by the caller.
            treeViewPulsantiere.Refresh()
            LoadCurrentRecord(e.Node.Index)
        End If
    End Sub

    ''' <summary>
    ''' ClearAll leaves the text boxes writable but the tab control disabled, so enabling it is what
    ''' lets a new file be typed in.
    ''' </summary>
    Private Sub BtnNewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewFile.Click
        ClearAll()
        tabControl.Enabled = True
    End Sub


    ''' <summary>
    ''' Shows the position as "index+1/count", e.g. "3/5" for the third of five roots.
    ''' SelectedNode.Index is a root position because BeforeSelect cancels the selection of child
    ''' nodes.
    ''' </summary>
    Private Sub RefreshTextBoxCurrentRecord()
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            'show "0 of totalRecCount" 
            tBShowCurrRec.Text = "0" & _
                "/" & treeViewPulsantiere.GetNodeCount(False)
        Else
            'show "currRecIndex of totalRecCount" 
            tBShowCurrRec.Text = (treeViewPulsantiere.SelectedNode.Index + 1).ToString & _
                "/" & treeViewPulsantiere.GetNodeCount(False)
        End If
    End Sub

#End Region

#Region " Next/Prev/First/Last "
    ''' <summary>
    ''' With nothing selected it selects the first root; otherwise it moves one root forward and
    ''' does nothing on the last, e.g. with 5 roots and index 4 selected, 5 &lt; 5 fails.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim node As TreeNode
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            If treeViewPulsantiere.GetNodeCount(False) > 0 Then
                'if no selection do a SelectFirst
                node = treeViewPulsantiere.Nodes(0)
                ' Selecting in code raises BeforeSelect with an Unknown action, which skips its
                ' CollapseAll, so the buttons expand and collapse nodes themselves.
                treeViewPulsantiere.SelectedNode = node
                treeViewPulsantiere.SelectedNode.ExpandAll()
                treeViewPulsantiere.Refresh()
                LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            End If
        Else
            If treeViewPulsantiere.SelectedNode.Index + 1 < treeViewPulsantiere.GetNodeCount(False) Then
                ' Collapses the old root here because a selection made in code does not reach
                ' BeforeSelect's CollapseAll.
                treeViewPulsantiere.SelectedNode.Collapse()
                node = treeViewPulsantiere.Nodes(treeViewPulsantiere.SelectedNode.Index + 1)
                treeViewPulsantiere.SelectedNode = node
                treeViewPulsantiere.SelectedNode.ExpandAll()
                treeViewPulsantiere.Refresh()
                LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            End If
        End If
        RefreshTextBoxCurrentRecord()
    End Sub

    ''' <summary>
    ''' Mirrors btnNext: with nothing selected it selects the first root, and at index 0 it does
    ''' nothing.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Dim node As TreeNode
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            If treeViewPulsantiere.GetNodeCount(False) > 0 Then
                'if no selection do a SelectFirst
                node = treeViewPulsantiere.Nodes(0)
                treeViewPulsantiere.SelectedNode = node
                treeViewPulsantiere.SelectedNode.ExpandAll()
                treeViewPulsantiere.Refresh()
                LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            End If
        Else
            If treeViewPulsantiere.SelectedNode.Index > 0 Then
                ' Collapses the current root before moving to the previous one, for the same
                ' reason as in btnNext.
                treeViewPulsantiere.SelectedNode.Collapse()
                node = treeViewPulsantiere.Nodes(treeViewPulsantiere.SelectedNode.Index - 1)
                treeViewPulsantiere.SelectedNode = node
                treeViewPulsantiere.SelectedNode.ExpandAll()
                treeViewPulsantiere.Refresh()
                LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            End If
        End If
        RefreshTextBoxCurrentRecord()
    End Sub

    ''' <summary>
    ''' With nothing selected and an empty tree, no node is selected; only the counter is refreshed.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            If treeViewPulsantiere.GetNodeCount(False) > 0 Then
                treeViewPulsantiere.SelectedNode = treeViewPulsantiere.Nodes(0)
                treeViewPulsantiere.SelectedNode.ExpandAll()
                treeViewPulsantiere.Refresh()
                LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            End If
        Else
            treeViewPulsantiere.SelectedNode.Collapse()
            treeViewPulsantiere.SelectedNode = treeViewPulsantiere.Nodes(0)
            treeViewPulsantiere.SelectedNode.ExpandAll()
            treeViewPulsantiere.Refresh()
            LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
        End If
        RefreshTextBoxCurrentRecord()
    End Sub

    ''' <summary>
    ''' The last root's index is the root count minus one, e.g. 4 for 5 rows.
    ''' </summary>
    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLast.Click
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            If treeViewPulsantiere.GetNodeCount(False) > 0 Then
                treeViewPulsantiere.SelectedNode = _
                    treeViewPulsantiere.Nodes(treeViewPulsantiere.GetNodeCount(False) - 1)
                treeViewPulsantiere.SelectedNode.ExpandAll()
                treeViewPulsantiere.Refresh()
                LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
            End If
        Else
            treeViewPulsantiere.SelectedNode.Collapse()
            treeViewPulsantiere.SelectedNode = _
                treeViewPulsantiere.Nodes(treeViewPulsantiere.GetNodeCount(False) - 1)
            treeViewPulsantiere.SelectedNode.ExpandAll()
            treeViewPulsantiere.Refresh()
            LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
        End If
        RefreshTextBoxCurrentRecord()
    End Sub
#End Region

#Region " Form Load Methods "

    ''' <summary>
    ''' Shows the row at index, which is both the Pulsantiera index and the root node index. The tab
    ''' is chosen by the root's child count (6, 3 or 1), and all fields are set read-only and the
    ''' tab control disabled. Any other child count changes no field but still disables the tab
    ''' control.
    ''' </summary>
    Private Sub LoadCurrentRecord(ByVal index As Integer)
        Dim rec As Pulsantiere.PulsantieraRow
        Try
            ' The typed indexer throws for an index outside the rows, e.g. -1 or Count; after the
            ' message nothing in the form changes.
            rec = DatasetPulsantiere.Pulsantiera(index)
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, Application.ProductName)
            Return
        End Try

        Try
            ' The child count equals NumCartellini only after FillTreeViewPulsantiere, so the tree
            ' must be rebuilt after any change to the rows before this is called.
            If treeViewPulsantiere.Nodes(index).GetNodeCount(False) = 6 Then
                tabControl.SelectedIndex = 0
                TBCartellinoA6.Text = rec.TextCartellinoA
                TBCartellinoB6.Text = rec.TextCartellinoB
                TBCartellinoC6.Text = rec.TextCartellinoC
                TBCartellinoD6.Text = rec.TextCartellinoD
                TBCartellinoE6.Text = rec.TextCartellinoE
                TBCartellinoF6.Text = rec.TextCartellinoF
                TBCartellinoA6.ReadOnly = True
                TBCartellinoB6.ReadOnly = True
                TBCartellinoC6.ReadOnly = True
                TBCartellinoD6.ReadOnly = True
                TBCartellinoE6.ReadOnly = True
                TBCartellinoF6.ReadOnly = True
            ElseIf treeViewPulsantiere.Nodes(index).GetNodeCount(False) = 3 Then
                tabControl.SelectedIndex = 1
                TBCartellinoA3.Text = rec.TextCartellinoA
                TBCartellinoB3.Text = rec.TextCartellinoB
                TBCartellinoC3.Text = rec.TextCartellinoC
                TBCartellinoA3.ReadOnly = True
                TBCartellinoB3.ReadOnly = True
                TBCartellinoC3.ReadOnly = True

            ElseIf treeViewPulsantiere.Nodes(index).GetNodeCount(False) = 1 Then
                tabControl.SelectedIndex = 2
                TBCartellinoA1.Text = rec.TextCartellinoA
                TBCartellinoA1.ReadOnly = True
            End If
            ' Fields stay locked until BtnModify or BtnNew enable the tab control again.
            tabControl.Enabled = False
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the whole form: empty writable fields, no tree, both datasets cleared, the bare
    ''' product title and a "0/0" counter. The tab control stays disabled until BtnNewFile enables
    ''' it.
    ''' </summary>
    Private Sub ClearAll()
        tabControl.SelectedIndex = 0
        tabControl.Enabled = False
        TBCartellinoA6.Text = ""
        TBCartellinoB6.Text = ""
        TBCartellinoC6.Text = ""
        TBCartellinoD6.Text = ""
        TBCartellinoE6.Text = ""
        TBCartellinoF6.Text = ""
        TBCartellinoA3.Text = ""
        TBCartellinoB3.Text = ""
        TBCartellinoC3.Text = ""
        TBCartellinoA1.Text = ""

        TBCartellinoA6.ReadOnly = False
        TBCartellinoB6.ReadOnly = False
        TBCartellinoC6.ReadOnly = False
        TBCartellinoD6.ReadOnly = False
        TBCartellinoE6.ReadOnly = False
        TBCartellinoF6.ReadOnly = False
        TBCartellinoA3.ReadOnly = False
        TBCartellinoB3.ReadOnly = False
        TBCartellinoC3.ReadOnly = False
        TBCartellinoA1.ReadOnly = False

        treeViewPulsantiere.Nodes.Clear()
        DatasetPulsantiere.Clear()
        DatasetNomiRubrica.Clear()
        Me.Text = Application.ProductName
        RefreshTextBoxCurrentRecord()
    End Sub
    ''' <summary>
    ''' Does the same field reset as ClearAll but keeps the datasets, the tree and the tab control's
    ''' Enabled state as they are.
    ''' </summary>
    Private Sub ClearTextBox()

        tabControl.SelectedIndex = 0
        TBCartellinoA6.Text = ""
        TBCartellinoB6.Text = ""
        TBCartellinoC6.Text = ""
        TBCartellinoD6.Text = ""
        TBCartellinoE6.Text = ""
        TBCartellinoF6.Text = ""
        TBCartellinoA3.Text = ""
        TBCartellinoB3.Text = ""
        TBCartellinoC3.Text = ""
        TBCartellinoA1.Text = ""

        TBCartellinoA6.ReadOnly = False
        TBCartellinoB6.ReadOnly = False
        TBCartellinoC6.ReadOnly = False
        TBCartellinoD6.ReadOnly = False
        TBCartellinoE6.ReadOnly = False
        TBCartellinoF6.ReadOnly = False
        TBCartellinoA3.ReadOnly = False
        TBCartellinoB3.ReadOnly = False
        TBCartellinoC3.ReadOnly = False
        TBCartellinoA1.ReadOnly = False

    End Sub
#End Region

#Region " Edit Buttons "
    ''' <summary>
    ''' With SelectedNode set to Nothing, BtnModify and BtnClearCurrent return at once until a root
    ''' is selected again.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        ClearTextBox()
        tabControl.Enabled = True
        treeViewPulsantiere.CollapseAll()
        treeViewPulsantiere.SelectedNode = Nothing
    End Sub

    ''' <summary>
    ''' Deletes the selected row after an OK confirmation. Delete followed by AcceptChanges removes
    ''' the row outright, so later rows move down one index. The rebuilt tree renumbers them, e.g.
    ''' deleting row 2 of 4 makes old row 3 show as "2".
    ''' </summary>
    Private Sub BtnClearCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearCurrent.Click
        Dim button As MsgBoxResult
        Dim index As Integer
        If DatasetPulsantiere.Pulsantiera.Rows.Count > 0 Then
            If treeViewPulsantiere.SelectedNode Is Nothing Then
                Return
            End If
            Try
                button = MsgBox(FormResourceManager.GetString("msgClearCurrent", FormCultureInfo), _
                        MsgBoxStyle.OkCancel, Application.ProductName)
            Catch err As Exception
                ' If the resource lookup throws, the prompt is shown in English instead.
                button = MsgBox("Cancel current button module?", MsgBoxStyle.OkCancel, Application.ProductName)
            End Try

            If button = MsgBoxResult.Ok Then
                Try
                    index = treeViewPulsantiere.SelectedNode.Index
                    ' The selected root's Index is used directly as the row index, which holds
                    ' only because the tree mirrors the rows.
                    DatasetPulsantiere.Pulsantiera(index).Delete()
                    DatasetPulsantiere.Pulsantiera.AcceptChanges()
                    FillTreeViewPulsantiere()
                Catch err As Exception
                    MsgBox(err.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                End Try
                ' The fields are cleared even if the delete failed, so they never show a row that
                ' was removed.
                ClearTextBox()
            End If
        End If
    End Sub

#End Region
#Region " Form Closing "
    Private Sub FormView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Releases the resource sets that FormResourceManager holds open when the form closes.
        FormResourceManager.ReleaseAllResources()
    End Sub

#End Region
#Region " Modify "
    ''' <summary>
    ''' Reloads the selected row, then unlocks only the fields of the tab that LoadCurrentRecord
    ''' chose. ClearTextBox runs first, so the fields of the other tabs stay blank.
    ''' </summary>
    Private Sub BtnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnModify.Click
        If treeViewPulsantiere.SelectedNode Is Nothing Then
            Return
        End If
        ClearTextBox()
        LoadCurrentRecord(treeViewPulsantiere.SelectedNode.Index)
        ' The tab was set by LoadCurrentRecord; if that returned early, SelectedIndex is still the
        ' 0 set by ClearTextBox and the six-slot fields are unlocked.
        If tabControl.SelectedIndex = 0 Then
            TBCartellinoA6.ReadOnly = False
            TBCartellinoB6.ReadOnly = False
            TBCartellinoC6.ReadOnly = False
            TBCartellinoD6.ReadOnly = False
            TBCartellinoE6.ReadOnly = False
            TBCartellinoF6.ReadOnly = False

        ElseIf tabControl.SelectedIndex = 1 Then
            TBCartellinoA3.ReadOnly = False
            TBCartellinoB3.ReadOnly = False
            TBCartellinoC3.ReadOnly = False
        ElseIf tabControl.SelectedIndex = 2 Then
            TBCartellinoA1.ReadOnly = False
        End If
        tabControl.Enabled = True

    End Sub

#End Region

#Region " Print "

    ''' <summary>
    ''' Grows the font from size 4 in a hidden AutoSize label and returns the last whole size at
    ''' which Testo still fits. The fit tests are the label height, the combined width with a spacer
    ''' label, and line count times font height. LabelNumb returns 4, 3 or 2 from the first smaller
    ''' height limit that the final label fits under, and otherwise 1.
    ''' </summary>
    Public Function RecuperMaxDimensioneFont(ByRef LabelNumb As Integer, ByVal Testo As String, ByVal MioFont As Font, ByVal MaxAltezzaInTwip As Integer, ByVal MaxLarghezzaInTwip As Integer, ByVal MaxAltezzaInTwip2 As Integer, ByVal MaxAltezzaInTwip3 As Integer, ByVal MaxAltezzaInTwip4 As Integer) As Integer
        Dim Pnl As New Panel()
        Dim testL1 As New Label()
        Dim testL2 As New Label()
        ' dim1 is the text size; dim2 is the spacer size, kept at half of dim1 by integer
        ' division, e.g. dim1 9 gives dim2 4.
        Dim dim1 As Integer = 4
        Dim dim2 As Integer = 3
        Dim OldDim1 As Integer
        Dim ParzialeTesto As String
        Dim NumeroRighe As Integer = 1
        Dim MaxAltezzaInPixel, MaxLarghezzaInPixel, MaxAltezzaInPixel2, MaxAltezzaInPixel3, MaxAltezzaInPixel4 As Integer

        ' Twips become pixels at 15 per pixel (1440 per inch over 96 pixels per inch); the Double
        ' result is rounded into the Integer, e.g. 1500 gives 100 and 1510 gives 101.
        MaxAltezzaInPixel = MaxAltezzaInTwip / 15
        MaxLarghezzaInPixel = MaxLarghezzaInTwip / 15
        MaxAltezzaInPixel2 = MaxAltezzaInTwip2 / 15
        MaxAltezzaInPixel3 = MaxAltezzaInTwip3 / 15
        MaxAltezzaInPixel4 = MaxAltezzaInTwip4 / 15

        'Il -4 l'ho messo in quanto quando controllo di non uscire dai margini se giro il label 
        'Ottengo il bound width cosa che in orizontale non succede (per cui il controllo della 
        'distanza orizontale è leggermente diverso
        MaxAltezzaInPixel = MaxAltezzaInPixel - 4
        MaxAltezzaInPixel2 = MaxAltezzaInPixel2 - 4
        MaxAltezzaInPixel3 = MaxAltezzaInPixel3 - 4
        MaxAltezzaInPixel4 = MaxAltezzaInPixel4 - 4

        ' Stays 1 unless one of the height tests after the loop passes.
        LabelNumb = 1
        Pnl.Controls.Add(testL1)
        Pnl.Controls.Add(testL2)
        ' AutoSize makes Height and Width follow the text and font, and that is how every size
        ' below is measured.
        testL1.AutoSize = True
        testL2.AutoSize = True

        testL1.Text = Testo
        ' The spacer holds one space; its width at dim2 is added to testL1's width, so the chosen
        ' size leaves that margin free.
        testL2.Text = " "

        ParzialeTesto = testL1.Text
        ' NumeroRighe ends as the line count, for example 3 for "A" & vbCrLf & "B" & vbCrLf & "C".
        ' Font height times NumeroRighe is tested against the height as well as the label's own
        ' Height.
        While ParzialeTesto.IndexOf(vbCrLf) >= 0
            NumeroRighe += 1
            ParzialeTesto = ParzialeTesto.Remove(ParzialeTesto.IndexOf(vbCrLf), 2)
        End While


        ' For example, if sizes 4 to 11 fit and 12 overflows, the labels are reset to 11 and 11 is
        ' returned; if size 4 already overflows, 3 is returned; if nothing overflows, the loop
        ' stops when dim1 reaches 300 and 299 is returned.
        Do
            testL1.Font = New Font(MioFont.FontFamily, dim1, MioFont.Style)
            testL2.Font = New Font(MioFont.FontFamily, dim2, MioFont.Style)
            testL1.Refresh()


            If (testL1.Height > MaxAltezzaInPixel Or testL1.Width + testL2.Width > MaxLarghezzaInPixel Or testL1.Font.Height * NumeroRighe > MaxAltezzaInPixel) Then
                OldDim1 = dim1 - 1
                ' Steps testL1 back to the last size that fit, so the LabelNumb tests below
                ' measure the label at the size that is returned.
                testL1.Font = New Font(MioFont.FontFamily, dim1 - 1, MioFont.Style)
                testL2.Font = New Font(MioFont.FontFamily, dim2 - 1, MioFont.Style)
                Exit Do
            Else
                OldDim1 = dim1
                dim1 += 1
                dim2 = dim1 \ 2
            End If
        Loop Until dim1 >= 300

        ' The first passing test wins, so text that fits under the fourth limit gets 4 even if the
        ' third would also fit.
        If testL1.Height < MaxAltezzaInPixel4 And testL1.Font.Height * NumeroRighe < MaxAltezzaInPixel4 Then
            LabelNumb = 4
        ElseIf testL1.Height < MaxAltezzaInPixel3 And testL1.Font.Height * NumeroRighe < MaxAltezzaInPixel3 Then
            LabelNumb = 3
        ElseIf testL1.Height < MaxAltezzaInPixel2 And testL1.Font.Height * NumeroRighe < MaxAltezzaInPixel2 Then
            LabelNumb = 2
        End If

        testL1.Dispose()
        testL1 = Nothing
        Pnl.Dispose()
        Pnl = Nothing
        ' Forces a garbage collection after the temporary controls are disposed.
        GC.Collect()

        Return OldDim1 'OldDim1 imposta la dimensione che deve avere il font. 
    End Function

    ''' <summary>
    ''' Il metodo restituisce il numero di etichette in cui viene diviso il testo. 
    ''' </summary>
    ''' <param name="Testo">Testo da stampare</param>
    ''' <param name="MioFont">Font di stampa</param>
    ''' <param name="MaxAltezzaInTwip">Altezza massima dell'etichetta in unità twip</param>
    ''' <param name="MaxLarghezzaInTwip">Larghezza massima dell'etichetta in unità twip</param>
    ''' <returns> Restituisce il numero di etichette in cui è stato diviso il testo originale.</returns>
    Public Function RecuperaNumeroEtichetta(ByVal Testo As String, ByVal MioFont As Font, ByVal MaxAltezzaInTwip As Integer, ByVal MaxLarghezzaInTwip As Integer, ByVal MaxAltezzaInTwip2 As Integer, ByVal MaxAltezzaInTwip3 As Integer, ByVal MaxAltezzaInTwip4 As Integer) As Integer
        ' NumeroRighe ends as the number of printed lines: explicit CrLf lines plus one for every
        ' width wrap. The result is 4, 3 or 2 from the first height test that fits that many lines
        ' at the given font, and otherwise 1.
        Dim Pnl As New Panel()
        Dim testL As New Label()
        Dim LabelNumb As Integer = 1
        Dim ParzialeTesto As String
        Dim IndexFine As Integer = 0
        Dim Counter As Integer
        ' Starts with one slot, which is enough for text with no CrLf; the loop below grows the
        ' array one slot per CrLf.
        Dim Righe() As String = New String(0) {}
        Dim NumeroRighe As Integer = 1
        Dim OldIndex As Integer = -1
        Dim MaxAltezzaInPixel, MaxLarghezzaInPixel, MaxAltezzaInPixel2, MaxAltezzaInPixel3, MaxAltezzaInPixel4 As Integer

        MaxAltezzaInPixel = MaxAltezzaInTwip / 15
        MaxLarghezzaInPixel = MaxLarghezzaInTwip / 15
        MaxAltezzaInPixel2 = MaxAltezzaInTwip2 / 15
        MaxAltezzaInPixel3 = MaxAltezzaInTwip3 / 15
        MaxAltezzaInPixel4 = MaxAltezzaInTwip4 / 15

        Pnl.Controls.Add(testL)
        'Metto true perchè io misuro le dimensioni del testo utilizzando 
        'la proprietà Width di un componente label.
        'In base poi al risultato ordino al componente label a quale indirizzare il font 
        'appropriato.
        testL.AutoSize = True
        ' Unlike RecuperMaxDimensioneFont, the font size here is fixed to MioFont's; only the line
        ' count is measured.
        testL.Font = New Font(MioFont.FontFamily, MioFont.Size, MioFont.Style)
        testL.Text = Testo


        ParzialeTesto = testL.Text
        'ParzialeTesto.IndexOf da' -1 se la stringa non è contenuta 
        While ParzialeTesto.IndexOf(vbCrLf) >= 0
            ' This splits on CrLf. For "A" & vbCrLf & "B", Righe becomes {"A", "B"} and
            ' NumeroRighe becomes 2. The last piece is stored after the loop.
            ReDim Preserve Righe(NumeroRighe)
            NumeroRighe += 1
            Righe(NumeroRighe - 2) = ParzialeTesto.Substring(0, ParzialeTesto.IndexOf(vbCrLf))
            ParzialeTesto = ParzialeTesto.Substring(ParzialeTesto.IndexOf(vbCrLf) + 2)
        End While

        ' Stores the text after the last CrLf, e.g. "B" for "A" & vbCrLf & "B", whose "A" went
        ' into Righe(0) inside the loop.
        Righe(NumeroRighe - 1) = ParzialeTesto

        ' Each explicit line is measured on its own, one character at a time, to count the extra
        ' lines that width wrapping adds.
        For Each TestoRiga As String In Righe

            ' IndexFine tracks the length of ParzialeTesto after each character is checked, and
            ' OldIndex the position of its last space; both restart on every line.
            OldIndex = 0
            IndexFine = 0
            ParzialeTesto = ""

            If TestoRiga.Length > 0 Then
                For Counter = 0 To TestoRiga.ToCharArray.Length - 1
                    ParzialeTesto += New String(TestoRiga.ToCharArray(Counter, 1))
                    If New String(TestoRiga.ToCharArray(Counter, 1)) = " " Then
                        OldIndex = IndexFine
                    End If
                    testL.Text = ParzialeTesto
                    If testL.Width >= MaxLarghezzaInPixel Then
                        NumeroRighe += 1
                        ' On overflow after a space, the text after the space carries on to the
                        ' next line. E.g. "AB C" overflowing with OldIndex 2 and IndexFine 3 keeps
                        ' "C" and sets IndexFine to 1. A space at position 0 is not used as a
                        ' break.
                        If OldIndex > 0 And IndexFine > OldIndex Then
                            ParzialeTesto = ParzialeTesto.Substring(OldIndex + 1)
                            IndexFine = IndexFine - OldIndex
                            OldIndex = 0
                        Else
                            ' Without a usable space only the character that overflowed carries
                            ' on, e.g. "ABCD" overflowing keeps "D" and sets IndexFine to 1.
                            ParzialeTesto = ParzialeTesto.Substring(IndexFine)
                            IndexFine = 1
                            OldIndex = 0
                        End If
                    Else
                        IndexFine += 1
                    End If
                Next
            End If
        Next

        ' The full text is restored so that Height reflects every explicit line, while Font.Height
        ' times NumeroRighe also counts the width wraps.
        testL.Text = Testo
        'Posso in quanto nell'utilizzare 35 (carta parziale 2/3 moduli pulsantiera 6 pulsanti) o 33 (carta completa 2/3 moduli pulsantiera 6 pulsanti) 
        'si hanno 2 scelte. 1)Non ho default perche la posizione cambia. 2) 2 default diversi cosa che cmq mi farebbe distinguere le 3 caselle
        '--->2/3 moduli pulsantiera 6 pulsanti  6 moduli pulsantiera 3 pulsanti
        If testL.Height < MaxAltezzaInPixel4 And testL.Font.Height * NumeroRighe < MaxAltezzaInPixel4 Then
            LabelNumb = 4
            'Posso in quanto 4 moduli verticali conincidono col pulsantiera2 tip e cm.  12 moduli pulsantiera 3 pulsanti
        ElseIf testL.Height < MaxAltezzaInPixel3 And testL.Font.Height * NumeroRighe < MaxAltezzaInPixel3 Then
            LabelNumb = 3
            'Posso in quanto ho eliminato la larghezza tra i pulsanti. 3 moduli pulsantiera 3 pulsanti
        ElseIf testL.Height < MaxAltezzaInPixel2 And testL.Font.Height * NumeroRighe < MaxAltezzaInPixel2 Then
            LabelNumb = 2
        End If


        ' Disposes the measuring controls, and the forced collection below follows as in
        ' RecuperMaxDimensioneFont.
        testL.Dispose()
        testL = Nothing
        Pnl.Dispose()
        Pnl = Nothing
        GC.Collect()

        Return LabelNumb
    End Function
#End Region


#Region "Selezione tipo Carta"
    ''' <summary>
    ''' CheckedChanged fires when the button is checked and also when it is cleared, so these
    ''' settings are applied on either change. Whichever handler runs last decides the final state.
    ''' </summary>
    Private Sub RBCartaLibera_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBCartaLibera.CheckedChanged
        CBAutoSizeText.Checked = False
        CBAutoSizeText.Enabled = False
        CBAutoMinSizeText.Checked = False
        CBAutoMinSizeText.Enabled = False
        RbPritetixStandard.Checked = True
        RbPritetixStandard.Enabled = False
        RbPritetixMetal.Checked = False
        RbPritetixMetal.Enabled = False
    End Sub

    ''' <summary>
    ''' Only re-enables the options; their checked state is left as it was, so the auto-size boxes
    ''' stay unchecked after the free-paper option turned them off.
    ''' </summary>
    Private Sub RBCarta6Pulsanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBCarta6Pulsanti.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Enabled = True
        RbPritetixMetal.Enabled = True
    End Sub

    Private Sub RBCarta3Pulsanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBCarta3Pulsanti.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Enabled = True
        RbPritetixMetal.Enabled = True
    End Sub

    Private Sub RBCartaModuloSingolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBCartaModuloSingolo.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Enabled = True
        RbPritetixMetal.Enabled = True
    End Sub

    ''' <summary>
    ''' Enables the auto-size boxes but forces the standard option on and the metal option off, with
    ''' both locked; the next three handlers do the same.
    ''' </summary>
    Private Sub RBDymo24_6Pulsanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBDymo24_6Pulsanti.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Checked = True
        RbPritetixStandard.Enabled = False
        RbPritetixMetal.Checked = False
        RbPritetixMetal.Enabled = False
    End Sub

    Private Sub RBDymo24_3Pulsanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBDymo24_3Pulsanti.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Checked = True
        RbPritetixStandard.Enabled = False
        RbPritetixMetal.Checked = False
        RbPritetixMetal.Enabled = False
    End Sub

    Private Sub RBDymo12_6Pulsanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBDymo12_6Pulsanti.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Checked = True
        RbPritetixStandard.Enabled = False
        RbPritetixMetal.Checked = False
        RbPritetixMetal.Enabled = False
    End Sub

    Private Sub RBDymo12_3Pulsanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBDymo12_3Pulsanti.CheckedChanged
        CBAutoSizeText.Enabled = True
        CBAutoMinSizeText.Enabled = True
        RbPritetixStandard.Checked = True
        RbPritetixStandard.Enabled = False
        RbPritetixMetal.Checked = False
        RbPritetixMetal.Enabled = False
    End Sub

#End Region



End Class
