' Sets up the main form's localized text and saves the label sets typed into the text boxes into
' the in-memory Pulsantiera table, showing each stored row in treeViewPulsantiere. On load the
' resource manager and culture are created first, because LoadResourceString reads both to fill
' tooltips, captions and menu text. The three save handlers follow one pattern for 6, 3 and 1
' labels. With no tree node selected, a handler appends a new row and a matching top-level node.
' Otherwise it overwrites the row at the selected node's index and rebuilds that node's children,
' so the tree and the table must keep the same order.
#Region " Imports "

Imports System.Globalization
Imports System.Resources

#End Region

Partial Public Class FormView
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

    'Form load routine
    Private Sub FormView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The resource manager and culture must be assigned before LoadResourceString runs, since
        ' it reads both fields for every lookup. The resource set is located by its base name in
        ' the executing assembly.
        FormResourceManager = New ResourceManager("Art1235.UserMessage", System.Reflection.Assembly.GetExecutingAssembly)
        FormCultureInfo = Application.CurrentCulture

        ' The Auto language entry starts checked, matching the culture taken from
        ' Application.CurrentCulture just above.
        MenuItemLangAuto.Checked = True

        ClearAll()

        ' The window caption is the product name and is not localized.
        Me.Text = Application.ProductName
        LoadResourceString()
        LoadFontParameters()
    End Sub

    'Set the form resource string
    Private Sub LoadResourceString()
        ' Any failure in this block is caught below, for example when no resource set exists for
        ' the base name. The assignments after the failing line are then skipped, so those
        ' controls keep their designer text. A missing key does not throw: GetString returns
        ' Nothing and the control gets empty text.
        Try
            ToolTip.SetToolTip(BtnNewFile, FormResourceManager.GetString("BtnNewFile_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnOpen, FormResourceManager.GetString("btnOpen_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnSaveFile, FormResourceManager.GetString("btnSaveFile_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnPrintPreview, FormResourceManager.GetString("btnPrintPreview_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnFont, FormResourceManager.GetString("btnFont_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(GBHorAlignement, FormResourceManager.GetString("GBHorAlignement_tooltip", FormCultureInfo))
            ' The three alignment radio buttons reuse the group box's key, so hovering over any of
            ' them shows the same hint as the group.
            ToolTip.SetToolTip(RBtnLeftAlign, FormResourceManager.GetString("GBHorAlignement_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(RBtnCenterAlign, FormResourceManager.GetString("GBHorAlignement_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(RBtnRightAlign, FormResourceManager.GetString("GBHorAlignement_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(tabPage6Btn, FormResourceManager.GetString("tabPage6Btn_tooltip", FormCultureInfo))
            ' Each tab page button takes its caption from the matching RBCarta key, so a tab reads
            ' the same as the paper-type radio button for that layout.
            tabPage6Btn.Text = FormResourceManager.GetString("RBCarta6Pulsanti_tooltip", FormCultureInfo)
            ToolTip.SetToolTip(tabPage3Btn, FormResourceManager.GetString("tabPage3Btn_tooltip", FormCultureInfo))
            tabPage3Btn.Text = FormResourceManager.GetString("RBCarta3Pulsanti_tooltip", FormCultureInfo)
            ToolTip.SetToolTip(tabPage1Btn, FormResourceManager.GetString("tabPage1Btn_tooltip", FormCultureInfo))
            tabPage1Btn.Text = FormResourceManager.GetString("RBCartaModuloSingolo_tooltip", FormCultureInfo)

            ToolTip.SetToolTip(btnSaveInsert6, FormResourceManager.GetString("btnSaveInsert_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnSaveInsert3, FormResourceManager.GetString("btnSaveInsert_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnSaveInsert1, FormResourceManager.GetString("btnSaveInsert_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(BtnNew, FormResourceManager.GetString("BtnNew_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(BtnClearCurrent, FormResourceManager.GetString("BtnClearCurrent_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(BtnModify, FormResourceManager.GetString("BtnModify_tooltip", FormCultureInfo))

            ToolTip.SetToolTip(btnFirst, FormResourceManager.GetString("btnFirst_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnLast, FormResourceManager.GetString("btnLast_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnPrev, FormResourceManager.GetString("btnPrev_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(btnNext, FormResourceManager.GetString("btnNext_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(tBShowCurrRec, FormResourceManager.GetString("tBShowCurrRec_tooltip", FormCultureInfo))

            ' These radio buttons use the same key for their caption and, below, for their
            ' tooltip.
            RBCartaLibera.Text = FormResourceManager.GetString("RBCartaLibera_tooltip", FormCultureInfo)
            RBCarta6Pulsanti.Text = FormResourceManager.GetString("RBCarta6Pulsanti_tooltip", FormCultureInfo)
            RBCarta3Pulsanti.Text = FormResourceManager.GetString("RBCarta3Pulsanti_tooltip", FormCultureInfo)
            RBCartaModuloSingolo.Text = FormResourceManager.GetString("RBCartaModuloSingolo_tooltip", FormCultureInfo)

            ToolTip.SetToolTip(RBCartaLibera, FormResourceManager.GetString("RBCartaLibera_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(RBCarta6Pulsanti, FormResourceManager.GetString("RBCarta6Pulsanti_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(RBCarta3Pulsanti, FormResourceManager.GetString("RBCarta3Pulsanti_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(RBCartaModuloSingolo, FormResourceManager.GetString("RBCartaModuloSingolo_tooltip", FormCultureInfo))

            ' The Dymo entries put the localized layout text on the first line and a fixed tape
            ' size on the second. The doubled quote inside each literal yields a single inch mark,
            ' as in 24mm - 1".
            RBDymo24_6Pulsanti.Text = FormResourceManager.GetString("RBCarta6Pulsanti_tooltip", FormCultureInfo) + vbNewLine + "Dymo® (24mm - 1"")"
            RBDymo24_3Pulsanti.Text = FormResourceManager.GetString("RBCarta3Pulsanti_tooltip", FormCultureInfo) + vbNewLine + "Dymo® (24mm - 1"")"
            RBDymo12_6Pulsanti.Text = FormResourceManager.GetString("RBCarta6Pulsanti_tooltip", FormCultureInfo) + vbNewLine + "Dymo® (12mm - 1/2"")"
            RBDymo12_3Pulsanti.Text = FormResourceManager.GetString("RBCarta3Pulsanti_tooltip", FormCultureInfo) + vbNewLine + "Dymo® (12mm - 1/2"")"

            GBTipoCarta.Text = FormResourceManager.GetString("GBTipoCarta_tooltip", FormCultureInfo)
            ToolTip.SetToolTip(GBTipoCarta, FormResourceManager.GetString("GBTipoCarta_tooltip", FormCultureInfo))

            ToolTip.SetToolTip(CBAutoSizeText, FormResourceManager.GetString("CBAutoSizeText_tooltip", FormCultureInfo))
            ToolTip.SetToolTip(CBAutoMinSizeText, FormResourceManager.GetString("CBAutoMinSizeText_tooltip", FormCultureInfo))

            MenuItemLang.Text = FormResourceManager.GetString("MenuItemLang_Text", FormCultureInfo)
            ' The language names are fixed strings in their own language rather than resources, so
            ' each entry stays recognisable whatever culture is active.
            MenuItemLangAuto.Text = "Auto"
            MenuItemLangIT.Text = "Italiano"
            MenuItemLangEN.Text = "English"
            MenuItemLangFR.Text = "Francais"
            MenuItemLangDE.Text = "Deutsch"
            MenuItemLangNL.Text = "Nederlands"
            MenuItemLangPT.Text = "Português"
            MenuItemLangES.Text = "Español"
            MenuItemAbout.Text = FormResourceManager.GetString("MenuItemAbout_Text", FormCultureInfo)


        Catch ex As Exception
            ' A single message box reports the first failure; the form still opens.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the six label text boxes. A SelectedNode of Nothing means append a new row. Any
    ''' selected node means overwrite the row whose position equals that node's Index.
    ''' </summary>
    Private Sub btnSaveInsert6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInsert6.Click

        Dim parentNode As TreeNode
        Dim tmpPulsantieraRow As Pulsantiere.PulsantieraRow

        If treeViewPulsantiere.SelectedNode Is Nothing Then
            'New record
            tmpPulsantieraRow = DatasetPulsantiere.Pulsantiera.NewRow()
            ' The new row's title is the next sequence number: with 4 rows already in the table it
            ' becomes 5.
            tmpPulsantieraRow.TextPulsantiera = DatasetPulsantiere.Pulsantiera.Rows.Count + 1
            ' Font and color are read from the A box only, so the row stores one font and one
            ' color, as strings, for all six labels.
            tmpPulsantieraRow.FontType = TBCartellinoA6.Font.ToString()
            tmpPulsantieraRow.FontColor = TBCartellinoA6.ForeColor.ToString()
            ' Joining Lines with vbNewLine stores multi-line text with CRLF separators. The tree
            ' code below replaces those separators for display.
            tmpPulsantieraRow.TextCartellinoA = String.Join(vbNewLine, TBCartellinoA6.Lines)
            tmpPulsantieraRow.TextCartellinoB = String.Join(vbNewLine, TBCartellinoB6.Lines)
            tmpPulsantieraRow.TextCartellinoC = String.Join(vbNewLine, TBCartellinoC6.Lines)
            tmpPulsantieraRow.TextCartellinoD = String.Join(vbNewLine, TBCartellinoD6.Lines)
            tmpPulsantieraRow.TextCartellinoE = String.Join(vbNewLine, TBCartellinoE6.Lines)
            tmpPulsantieraRow.TextCartellinoF = String.Join(vbNewLine, TBCartellinoF6.Lines)
            tmpPulsantieraRow.NumCartellini = 6
            Try

                ' BeginLoadData suspends notifications, index upkeep and constraint checks while
                ' the row is added. EndLoadData turns them back on and can raise a constraint
                ' error, which the Catch reports.
                DatasetPulsantiere.Tables("Pulsantiera").BeginLoadData()
                DatasetPulsantiere.Tables("Pulsantiera").Rows.Add(tmpPulsantieraRow)
                DatasetPulsantiere.Tables("Pulsantiera").EndLoadData()
                ' AcceptChanges marks the new row Unchanged, so the table holds no pending insert
                ' afterwards.
                DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()

                'Add to the treenode
                parentNode = treeViewPulsantiere.Nodes.Add(tmpPulsantieraRow.TextPulsantiera)
                ' Icon index 0 marks six-label entries; the three-label and one-label handlers use
                ' 1 and 2.
                parentNode.ImageIndex = 0

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                ' Leaving here skips the child nodes and ClearTextBox, so parentNode is never used
                ' while it is Nothing. The typed text also stays in the boxes for another try.
                Exit Sub
            End Try

            ' Each child node shows one label on a single line, with line breaks turned into two
            ' spaces. For example, "Up" CRLF "Fast" is shown as "Up  Fast".
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoA.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoB.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoC.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoD.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoE.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoF.Replace(vbNewLine, "  "))
            ' Collapsing the whole tree and then expanding only this node leaves just the saved
            ' entry open.
            treeViewPulsantiere.CollapseAll()
            parentNode.ExpandAll()
            ' RefreshTextBoxCurrentRecord is called only in the insert branch, after the row and
            ' node exist.
            RefreshTextBoxCurrentRecord()
        Else
            Try
                ' The row is found by position, so the selected node's Index must equal the row's
                ' index in the table. This holds while top-level nodes are added in the same order
                ' as rows. An index out of range raises an error, which is reported, and nothing
                ' is changed.
                tmpPulsantieraRow = DatasetPulsantiere.Pulsantiera.Item(treeViewPulsantiere.SelectedNode.Index)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                Exit Sub
            End Try
            'Update selected record

            tmpPulsantieraRow.FontType = TBCartellinoA6.Font.ToString()
            tmpPulsantieraRow.FontColor = TBCartellinoA6.ForeColor.ToString()
            tmpPulsantieraRow.TextCartellinoA = String.Join(vbNewLine, TBCartellinoA6.Lines)
            tmpPulsantieraRow.TextCartellinoB = String.Join(vbNewLine, TBCartellinoB6.Lines)
            tmpPulsantieraRow.TextCartellinoC = String.Join(vbNewLine, TBCartellinoC6.Lines)
            tmpPulsantieraRow.TextCartellinoD = String.Join(vbNewLine, TBCartellinoD6.Lines)
            tmpPulsantieraRow.TextCartellinoE = String.Join(vbNewLine, TBCartellinoE6.Lines)
            tmpPulsantieraRow.TextCartellinoF = String.Join(vbNewLine, TBCartellinoF6.Lines)
            ' The layout can change on update: a row saved earlier with 3 or 1 labels becomes a
            ' six-label row here.
            tmpPulsantieraRow.NumCartellini = 6

            ' Edits to an existing row are committed directly; no BeginLoadData is needed because
            ' no row is added.
            DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()

            'Add to the treenode
            parentNode = treeViewPulsantiere.SelectedNode
            parentNode.Nodes.Clear() 'Remove existing child node
            parentNode.ImageIndex = 0 'Set icon image
            ' The children are rebuilt from the stored row rather than from the boxes, so the tree
            ' shows exactly what was saved.
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoA.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoB.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoC.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoD.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoE.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoF.Replace(vbNewLine, "  "))
            treeViewPulsantiere.CollapseAll()
            parentNode.ExpandAll()
        End If
        ' ClearTextBox runs after both branches succeed, but not after an error exit.
        ClearTextBox()
    End Sub

    ''' <summary>
    ''' Same flow as the six-label handler, but it reads the three A3 to C3 boxes and uses icon
    ''' index 1.
    ''' </summary>
    Private Sub btnSaveInsert3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInsert3.Click
        Dim parentNode As TreeNode
        Dim tmpPulsantieraRow As Pulsantiere.PulsantieraRow

        If treeViewPulsantiere.SelectedNode Is Nothing Then
            'New record
            tmpPulsantieraRow = DatasetPulsantiere.Tables("Pulsantiera").NewRow()
            tmpPulsantieraRow.TextPulsantiera = DatasetPulsantiere.Tables("Pulsantiera").Rows.Count + 1
            tmpPulsantieraRow.FontType = TBCartellinoA3.Font.ToString()
            tmpPulsantieraRow.FontColor = TBCartellinoA3.ForeColor.ToString()
            tmpPulsantieraRow.TextCartellinoA = String.Join(vbNewLine, TBCartellinoA3.Lines)
            tmpPulsantieraRow.TextCartellinoB = String.Join(vbNewLine, TBCartellinoB3.Lines)
            tmpPulsantieraRow.TextCartellinoC = String.Join(vbNewLine, TBCartellinoC3.Lines)
            ' The unused D to F columns get empty strings, so all six label columns hold a string.
            tmpPulsantieraRow.TextCartellinoD = ""
            tmpPulsantieraRow.TextCartellinoE = ""
            tmpPulsantieraRow.TextCartellinoF = ""
            tmpPulsantieraRow.NumCartellini = 3
            Try

                DatasetPulsantiere.Tables("Pulsantiera").BeginLoadData()
                DatasetPulsantiere.Tables("Pulsantiera").Rows.Add(tmpPulsantieraRow)
                DatasetPulsantiere.Tables("Pulsantiera").EndLoadData()
                DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()

                'Add to the treenode
                parentNode = treeViewPulsantiere.Nodes.Add(tmpPulsantieraRow.TextPulsantiera)
                ' Icon index 1 marks three-label entries in the tree.
                parentNode.ImageIndex = 1

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                ' As in the six-label handler, exiting here keeps parentNode from being used while
                ' Nothing and leaves the boxes filled.
                Exit Sub
            End Try

            ' Only three children are added, matching NumCartellini = 3.
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoA.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoB.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoC.Replace(vbNewLine, "  "))
            treeViewPulsantiere.CollapseAll()
            parentNode.ExpandAll()
            RefreshTextBoxCurrentRecord()
        Else
            Try
                ' The same position-based lookup as in the six-label handler; a mismatched index
                ' reaches the wrong row or raises an error.
                tmpPulsantieraRow = DatasetPulsantiere.Pulsantiera.Item(treeViewPulsantiere.SelectedNode.Index)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                Exit Sub
            End Try
            'Update selected record

            tmpPulsantieraRow.FontType = TBCartellinoA3.Font.ToString()
            tmpPulsantieraRow.FontColor = TBCartellinoA3.ForeColor.ToString()
            tmpPulsantieraRow.TextCartellinoA = String.Join(vbNewLine, TBCartellinoA3.Lines)
            tmpPulsantieraRow.TextCartellinoB = String.Join(vbNewLine, TBCartellinoB3.Lines)
            tmpPulsantieraRow.TextCartellinoC = String.Join(vbNewLine, TBCartellinoC3.Lines)
            ' Emptying D to F on update removes text left over if this row previously held six
            ' labels.
            tmpPulsantieraRow.TextCartellinoD = ""
            tmpPulsantieraRow.TextCartellinoE = ""
            tmpPulsantieraRow.TextCartellinoF = ""
            tmpPulsantieraRow.NumCartellini = 3

            DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()

            'Add to the treenode
            parentNode = treeViewPulsantiere.SelectedNode
            parentNode.Nodes.Clear() 'Remove existing child node
            parentNode.ImageIndex = 1 'Set icon image
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoA.Replace(vbNewLine, "  "))
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoB.Replace(vbNewLine, "  "))
            ' The three children are rebuilt after the old ones are cleared, so switching from six
            ' labels leaves no stale D to F nodes.
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoC.Replace(vbNewLine, "  "))
            treeViewPulsantiere.CollapseAll()
            parentNode.ExpandAll()
        End If
        ' The three boxes are cleared only after a successful save.
        ClearTextBox()
    End Sub

    ''' <summary>
    ''' One-label version of the same flow. It reads only TBCartellinoA1 and uses icon index 2.
    ''' </summary>
    Private Sub btnSaveInsert1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInsert1.Click
        Dim parentNode As TreeNode
        Dim tmpPulsantieraRow As Pulsantiere.PulsantieraRow

        If treeViewPulsantiere.SelectedNode Is Nothing Then
            'New record
            tmpPulsantieraRow = DatasetPulsantiere.Tables("Pulsantiera").NewRow()
            ' The title numbering matches the other handlers: the current row count plus one.
            tmpPulsantieraRow.TextPulsantiera = DatasetPulsantiere.Tables("Pulsantiera").Rows.Count + 1

            tmpPulsantieraRow.FontType = TBCartellinoA1.Font.ToString()
            tmpPulsantieraRow.FontColor = TBCartellinoA1.ForeColor.ToString()
            tmpPulsantieraRow.TextCartellinoA = String.Join(vbNewLine, TBCartellinoA1.Lines)
            ' The B to F columns are emptied so a one-label row carries no text beyond A.
            tmpPulsantieraRow.TextCartellinoB = ""
            tmpPulsantieraRow.TextCartellinoC = ""
            tmpPulsantieraRow.TextCartellinoD = ""
            tmpPulsantieraRow.TextCartellinoE = ""
            tmpPulsantieraRow.TextCartellinoF = ""
            tmpPulsantieraRow.NumCartellini = 1
            Try

                DatasetPulsantiere.Tables("Pulsantiera").BeginLoadData()
                DatasetPulsantiere.Tables("Pulsantiera").Rows.Add(tmpPulsantieraRow)
                DatasetPulsantiere.Tables("Pulsantiera").EndLoadData()
                DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()

                'Add to the treenode
                parentNode = treeViewPulsantiere.Nodes.Add(tmpPulsantieraRow.TextPulsantiera)
                ' Icon index 2 marks single-label entries.
                parentNode.ImageIndex = 2

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                Exit Sub
            End Try
            ' A single child node mirrors the one stored label.
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoA.Replace(vbNewLine, "  "))
            treeViewPulsantiere.CollapseAll()
            parentNode.ExpandAll()
            RefreshTextBoxCurrentRecord()
        Else
            Try
                ' The row is again chosen by the selected node's position among the table rows.
                tmpPulsantieraRow = DatasetPulsantiere.Pulsantiera.Item(treeViewPulsantiere.SelectedNode.Index)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
                Exit Sub
            End Try
            'Update selected record
            tmpPulsantieraRow.FontType = TBCartellinoA1.Font.ToString()
            tmpPulsantieraRow.FontColor = TBCartellinoA1.ForeColor.ToString()
            tmpPulsantieraRow.TextCartellinoA = String.Join(vbNewLine, TBCartellinoA1.Lines)
            ' Clearing B to F on update drops the labels a previous 3 or 6 layout had stored in
            ' this row.
            tmpPulsantieraRow.TextCartellinoB = ""
            tmpPulsantieraRow.TextCartellinoC = ""
            tmpPulsantieraRow.TextCartellinoD = ""
            tmpPulsantieraRow.TextCartellinoE = ""
            tmpPulsantieraRow.TextCartellinoF = ""
            tmpPulsantieraRow.NumCartellini = 1


            DatasetPulsantiere.Tables("Pulsantiera").AcceptChanges()

            'Add to the treenode
            parentNode = treeViewPulsantiere.SelectedNode
            ' Clearing first leaves exactly one child after the Add below, whatever the node held
            ' before.
            parentNode.Nodes.Clear() 'Remove existing child node
            parentNode.ImageIndex = 2 'Set icon image
            parentNode.Nodes.Add(tmpPulsantieraRow.TextCartellinoA.Replace(vbNewLine, "  "))
            treeViewPulsantiere.CollapseAll()
            parentNode.ExpandAll()
        End If
        ' The single box is cleared only when the save got this far.
        ClearTextBox()
    End Sub

End Class
