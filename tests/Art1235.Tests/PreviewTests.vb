Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Print preview: the report FormView builds for a paper type and the preview dialog's buttons.
''' </summary>
Public Class PreviewTests

    ''' <summary>
    ''' The longest of the six labels; the auto-size tests rely on it getting a smaller fitted size
    ''' than the short names.
    ''' </summary>
    Private Const LongText As String = "A very long label text here"

    ''' <summary>Presses Preview; inspect gets the open dialog, then the dialog is closed.</summary>
    Private Shared Function Preview(ByVal form As Art1235.FormView, ByVal inspect As Action(Of Art1235.ReportPreview)) As String
        ' Preview returns what Answer returns after the click. The tests read it as the dialog
        ' caption, or Nothing when no dialog opens. Application.DoEvents lets pending window
        ' messages be handled before inspect reads the dialog's controls.
        Return Answer(Sub() form.btnPrintPreview.PerformClick(), Sub(d)
                                                                     Application.DoEvents()
                                                                     inspect(CType(d, Art1235.ReportPreview))
                                                                     d.Close()
                                                                 End Sub)
    End Function

    ''' <summary>
    ''' The cast assumes the viewer holds a ReportDocument (or a subclass); any other report source
    ''' throws InvalidCastException.
    ''' </summary>
    Private Shared Function Report(ByVal dialog As Art1235.ReportPreview) As ReportDocument
        Return CType(dialog.CrystalReportViewer.ReportSource, ReportDocument)
    End Function

    Private Shared Function PageWidth(ByVal dialog As Art1235.ReportPreview) As Integer
        ' Takes the rendered page width as the width of the PictureBox image two levels down the
        ' viewer's child controls, so it depends on that control layout. The zoom tests only
        ' compare these widths with each other or with the viewer.
        Return CType(dialog.CrystalReportViewer.Controls(0).Controls(0), PictureBox).Image.Width
    End Function

    ''' <summary>Five six-button panels: two pages of the free sheet.</summary>
    Private Shared Function FreeSheetForm() As Art1235.FormView
        ' A new file is started first so the five panels are the only ones present; the free sheet
        ' lays them out over two pages, as the "1 / 2" counter checks.
        Dim form = StartForm()
        form.BtnNewFile.PerformClick()
        For i As Integer = 1 To 5
            AddPanel(form, "A", "B", "C", "D", "E", "F")
        Next
        Return form
    End Function

    Private Shared Function SixButtonForm() As Art1235.FormView
        Dim form = StartForm()
        form.BtnNewFile.PerformClick()
        ' LongText sits at index 2, which is the row the auto-size test compares against row 0.
        AddPanel(form, "Fan", "Door", LongText, "Pump", "Bell", "Gate")
        Return form
    End Function

    <Fact>
    Public Sub FreeSheetShowsThePanelsWithTheFieldsInsetFromTheirLabels()
        Using form = FreeSheetForm()
            ' Chosen before the preview so the report is built with left-aligned fields.
            form.RBtnLeftAlign.Checked = True
            Dim pages As String = Nothing, geometry As Integer() = Nothing, align As Alignment, sizeButtons As Boolean
            Dim caption = Preview(form, Sub(d)
                                            Dim field = Report(d).ReportDefinition.ReportObjects("FieldCartellinoB6")
                                            pages = d.tBCurrPageNum.Text
                                            geometry = {field.Left, field.Top, field.Width, field.Height}
                                            align = field.ObjectFormat.HorizontalAlignment
                                            ' On the free sheet both the font-size buttons and the
                                            ' border checkbox must be usable.
                                            sizeButtons = d.BtnAumentaDim.Enabled AndAlso d.CBPrintLblBorder.Enabled
                                        End Sub)
            Assert.Equal("Print preview", caption)
            Assert.Equal("1 / 2", pages)
            ' The box for B6 starts at left 2900, top 0, and is 2800 by 900. The field moves right
            ' by 120 and down by 60 and shrinks by 120 each way, giving 3020, 60, 2680, 780. Its
            ' right edge stays at 5700 and its bottom ends 60 short of the box.
            Assert.Equal({2900 + 120, 0 + 60, 2800 - 120, 900 - 120}, geometry)
            Assert.Equal(Alignment.LeftAlign, align)
            Assert.True(sizeButtons)
        End Using
    End Sub

    <Fact>
    Public Sub FontButtonsChangeTheLabelFontAndKeepThePage()
        Using form = FreeSheetForm()
            Dim sizes As New List(Of Single), page As String = Nothing, top As Integer
            Preview(form, Sub(d)
                              Dim field = CType(Report(d).ReportDefinition.ReportObjects("FieldCartellinoA6"), FieldObject)
                              ' Moving to the last page first shows that the size buttons keep the
                              ' viewer on page 2 instead of returning to page 1.
                              d.BtnLastPreview.PerformClick()
                              sizes.Add(field.Font.Size)
                              top = field.Top
                              d.BtnAumentaDim.PerformClick()
                              sizes.Add(field.Font.Size)
                              ' One step up, then two down, nets one below the start, so the sizes
                              ' read s, s + 1, s - 1.
                              d.BtnDiminuisciDim.PerformClick()
                              d.BtnDiminuisciDim.PerformClick()
                              sizes.Add(field.Font.Size)
                              ' Builds e.g. "2,True": the current page, and whether the field's
                              ' Top stayed put while only its font changed.
                              page = d.CrystalReportViewer.GetCurrentPageNumber() & "," & (field.Top = top)
                          End Sub)
            Assert.Equal({sizes(0), sizes(0) + 1, sizes(0) - 1}, sizes.ToArray())
            Assert.Equal("2,True", page)
        End Using
    End Sub

    <Fact>
    Public Sub BordersShowAndHideEveryLabelBox()
        Using form = SixButtonForm()
            Dim states As New List(Of String)
            Preview(form, Sub(d)
                              ' Captured once; the same box objects are read again after each
                              ' checkbox change to see their suppression switch.
                              Dim boxes = Report(d).ReportDefinition.ReportObjects.Where(Function(o) o.Kind = ReportObjectKind.BoxObject).ToList()
                              states.Add(boxes.Count & ":" & boxes.All(Function(b) b.ObjectFormat.EnableSuppress))
                              ' Checking sets image index 1 and unsuppresses every box; unchecking
                              ' sets index 0 and suppresses them all again.
                              d.CBPrintLblBorder.Checked = True
                              states.Add(d.CBPrintLblBorder.ImageIndex & ":" & boxes.Any(Function(b) b.ObjectFormat.EnableSuppress))
                              d.CBPrintLblBorder.Checked = False
                              states.Add(d.CBPrintLblBorder.ImageIndex & ":" & boxes.All(Function(b) b.ObjectFormat.EnableSuppress))
                          End Sub)
            Assert.Equal({"10:True", "1:False", "0:True"}, states.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub PageButtonsStayWithinThePagesAndShowTheCounter()
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "Up", "Stop", "Down")
            ' On this paper the single three-button panel spreads over three pages.
            form.RBDymo24_3Pulsanti.Checked = True
            Dim counter As New List(Of String)
            Preview(form, Sub(d)
                              counter.Add(d.tBCurrPageNum.Text)
                              ' Next on the last page and Prev on the first must leave the counter
                              ' unchanged, so the page number stays clamped to 1..3.
                              For Each button In {d.BtnNextPreview, d.BtnLastPreview, d.BtnNextPreview, d.BtnPrevPreview, d.BtnFirstPreview, d.BtnPrevPreview}
                                  button.PerformClick()
                                  counter.Add(d.tBCurrPageNum.Text)
                              Next
                          End Sub)
            Assert.Equal({"1 / 3", "2 / 3", "3 / 3", "3 / 3", "2 / 3", "1 / 3", "1 / 3"}, counter.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ZoomItemsAndFitButtonsSizeThePage()
        Using form = SixButtonForm()
            Dim widths As New List(Of Integer), fitted As Integer, viewerWidth As Integer, index As Integer
            Preview(form, Sub(d)
                              ' Against item 4, item 2 must render about twice as wide and item 7
                              ' about a quarter as wide, within 2 pixels.
                              For Each item In {4, 2, 7}
                                  d.CbZoomPreview.SelectedIndex = item
                                  widths.Add(PageWidth(d))
                              Next
                              ' Fit-to-width leaves the page 35 to 45 pixels narrower than the
                              ' viewer and clears the zoom list selection to -1.
                              d.BtnZoomLargPagina.PerformClick()
                              fitted = PageWidth(d)
                              viewerWidth = d.CrystalReportViewer.ClientSize.Width
                              index = d.CbZoomPreview.SelectedIndex
                          End Sub)
            Assert.InRange(widths(1), 2 * widths(0) - 2, 2 * widths(0) + 2)
            Assert.InRange(widths(2), widths(0) \ 4 - 2, widths(0) \ 4 + 2)
            Assert.InRange(fitted, viewerWidth - 45, viewerWidth - 35)
            Assert.Equal(-1, index)
        End Using
    End Sub

    <Fact>
    Public Sub MetalSixButtonLabelsAlternateRightAndLeft()
        Using form = SixButtonForm()
            form.RBCarta6Pulsanti.Checked = True
            form.RbPritetixMetal.Checked = True
            Dim enabled As Boolean = True
            Preview(form, Sub(d) enabled = d.BtnAumentaDim.Enabled OrElse d.CBPrintLblBorder.Enabled)
            ' Each DummyReturn splits into a tens digit that alternates 1, 2 down the six rows and
            ' a units digit from 1 to 4. For example, 23 splits into 2 and 3.
            Dim offsets = form.DatasetCartellini.Cartellino.Select(Function(r) r.DummyReturn \ 10).ToArray()
            Assert.Equal({1, 2, 1, 2, 1, 2}, offsets)
            Assert.All(form.DatasetCartellini.Cartellino, Sub(r) Assert.InRange(r.DummyReturn Mod 10, 1, 4))
            Assert.False(enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AutoSizeGivesALongerTextASmallerSize()
        Using form = SixButtonForm()
            form.RBCarta6Pulsanti.Checked = True
            form.CBAutoSizeText.Checked = True
            ' The handler is empty; only what the preview writes into the dataset rows is checked.
            Preview(form, Sub(d)
                          End Sub)
            Dim rows = form.DatasetCartellini.Cartellino
            Assert.True(rows(2).ChSize < rows(0).ChSize)
            Assert.Equal(form.fontDialog.Font.Name, rows(0).Font)
        End Using
    End Sub

    <Fact>
    Public Sub AutoMinSizeGivesEveryLabelTheSmallestFittedSize()
        Using form = SixButtonForm()
            form.RBCarta3Pulsanti.Checked = True
            form.CBAutoSizeText.Checked = True
            AddPanel(form, "Up", LongText, "Down")
            Preview(form, Sub(d)
                          End Sub)
            ' The smallest size fitted by plain auto-size becomes the expected size once
            ' auto-min-size is turned on.
            Dim smallest = form.DatasetCartellini.Cartellino.Min(Function(r) r.ChSize)
            form.CBAutoMinSizeText.Checked = True
            Dim fieldSizes As Single() = Nothing
            ' Distinct collapses the Section3 field sizes, so a single-element result means every
            ' field got the same size.
            Preview(form, Sub(d) fieldSizes = CType(Report(d), Art1235.REportCartellini3Pulsanti).Section3.ReportObjects.OfType(Of FieldObject)().Select(Function(f) f.Font.Size).Distinct().ToArray())
            Assert.Equal(CSng(smallest), form.fontDialog.Font.Size)
            Assert.Equal({CSng(smallest)}, fieldSizes)
            Assert.Equal(CSng(smallest), form.TBCartellinoA6.Font.Size)
            ' After the minimum is applied, the per-row ChSize values are reset to 0.
            Assert.All(form.DatasetCartellini.Cartellino, Sub(r) Assert.Equal(0, r.ChSize))
        End Using

        ' With no panel of the paper's size there is nothing to fit, and the font stays.
        Using form = StartForm()
            form.BtnNewFile.PerformClick()
            AddPanel(form, "Up", "Stop", "Down")
            Dim size = form.fontDialog.Font.Size
            ' Six-button paper while the only panel has three buttons, so no panel fits this
            ' paper.
            form.RBCarta6Pulsanti.Checked = True
            form.CBAutoMinSizeText.Checked = True
            Preview(form, Sub(d)
                          End Sub)
            Assert.Equal(size, form.fontDialog.Font.Size)
            Assert.Equal(size, form.TBCartellinoA3.Font.Size)
        End Using
    End Sub

    <Fact>
    Public Sub WithNoPanelsNothingOpens()
        Using form = StartForm()
            ' With no panels Preview returns Nothing, and the form's cursor must still be back to
            ' the default.
            Assert.Null(Preview(form, Sub(d)
                                      End Sub))
            Assert.Equal(Cursors.Default, form.Cursor)
        End Using
    End Sub

End Class
