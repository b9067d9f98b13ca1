' A Windows Forms preview window around a Crystal Reports viewer, with page navigation, zoom,
' print, export, font resizing for a fixed set of named fields, and showing or hiding box objects.
' The font and border handlers change the ReportDocument held in the viewer's ReportSource,
' refresh the viewer, and then go back to the page the user was on. ReportTotPageNum is shared
' state: it is set on load and after each font change by jumping to the last page and reading that
' page's number. UpdateCurrentPageTextBox reads it to fill the page box.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Public Class ReportPreview
    ''' <summary>
    ''' Total page count, set when the viewer loads and after each font change, and shown after the
    ''' slash in the page box.
    ''' </summary>
    Private ReportTotPageNum As Integer

    ''' <summary>
    ''' Enlarges every field whose name is in the fixed list by one point, keeping the same family
    ''' and style, so a 10pt field becomes 11pt. Each field's bounds are saved first and written
    ''' back after ApplyFont, so the field keeps its layout box whatever ApplyFont does to it.
    ''' Fields with other names are left unchanged. There is no upper limit, so each click adds
    ''' another point.
    ''' </summary>
    Private Sub BtnAumentaDim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAumentaDim.Click
        ' ReportSource must hold a ReportDocument, because its ReportDefinition is edited in place
        ' and the refresh below renders those edits.
        Dim myReportDocument As ReportDocument = CType(CrystalReportViewer.ReportSource, ReportDocument)
        Dim repObj As ReportObject
        Dim fldObj As FieldObject
        Dim leftValue As Integer
        Dim topValue As Integer
        Dim heightValue As Integer
        Dim widthValue As Integer
        Dim PreviewPage As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        For Each repObj In myReportDocument.ReportDefinition.ReportObjects
            If repObj.Kind = ReportObjectKind.FieldObject Then
                'converte in FieldObject un eventuale campo di testo
                fldObj = CType(repObj, FieldObject)

                ' Matches exactly fourteen names. A field counts only if its object kind is
                ' FieldObject and its name equals one of these.
                If fldObj.Name = "FieldCartellinoA6" Or _
                   fldObj.Name = "FieldCartellinoB6" Or _
                   fldObj.Name = "FieldCartellinoC6" Or _
                   fldObj.Name = "FieldCartellinoD6" Or _
                   fldObj.Name = "FieldCartellinoE6" Or _
                   fldObj.Name = "FieldCartellinoF6" Or _
                   fldObj.Name = "FieldCartellinoA3" Or _
                   fldObj.Name = "FieldCartellinoB3" Or _
                   fldObj.Name = "FieldCartellinoC3" Or _
                   fldObj.Name = "FieldCartellinoA1" Or _
                   fldObj.Name = "FieldCartellino" Or _
                   fldObj.Name = "FieldCartellino2" Or _
                   fldObj.Name = "FieldCartellino3" Or _
                   fldObj.Name = "FieldCartellino4" Then
                    ' legge altezza larghezza e pos. del campo
                    heightValue = fldObj.Height
                    ' The bounds are read before the font is applied so they can be restored
                    ' afterwards.
                    leftValue = fldObj.Left
                    topValue = fldObj.Top
                    widthValue = fldObj.Width

                    ' setta campo di testo
                    Dim myFont As Font = New Font(fldObj.Font.FontFamily, fldObj.Font.Size + 1, fldObj.Font.Style)
                    ' Only a new Font built from the old one's family and style is applied here,
                    ' so only the size changes.
                    fldObj.ApplyFont(myFont)

                    'ripristina altezza larghezza e pos. del campo di testo
                    fldObj.Height = heightValue
                    fldObj.Left = leftValue
                    fldObj.Top = topValue
                    fldObj.Width = widthValue
                End If
            End If
        Next
        ' RefreshReport re-renders the report so the new fonts show, and the page count is read again;
        ' the saved page number is then shown again so the user stays on the same page.
        PreviewPage = CrystalReportViewer.GetCurrentPageNumber
        Me.CrystalReportViewer.RefreshReport()
        ' The last page's number is the page count. Larger text can move content onto more pages,
        ' so the count is read again after the refresh.
        CrystalReportViewer.ShowLastPage()
        Me.ReportTotPageNum = CrystalReportViewer.GetCurrentPageNumber
        CrystalReportViewer.ShowNthPage(PreviewPage)

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mirrors the enlarge handler but takes one point away. The size changes only while the result
    ''' stays above zero. For example, 1pt stays 1pt and 1.5pt becomes 0.5pt.
    ''' </summary>
    Private Sub BtnDiminuisciDim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDiminuisciDim.Click
        Dim myReportDocument As ReportDocument = CType(CrystalReportViewer.ReportSource, ReportDocument)
        Dim repObj As ReportObject
        Dim fldObj As FieldObject
        Dim leftValue As Integer
        Dim topValue As Integer
        Dim heightValue As Integer
        Dim widthValue As Integer
        Dim PreviewPage As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        For Each repObj In myReportDocument.ReportDefinition.ReportObjects
            If repObj.Kind = ReportObjectKind.FieldObject Then
                'converte in FieldObject un eventuale campo di testo
                fldObj = CType(repObj, FieldObject)

                If fldObj.Name = "FieldCartellinoA6" Or _
                   fldObj.Name = "FieldCartellinoB6" Or _
                   fldObj.Name = "FieldCartellinoC6" Or _
                   fldObj.Name = "FieldCartellinoD6" Or _
                   fldObj.Name = "FieldCartellinoE6" Or _
                   fldObj.Name = "FieldCartellinoF6" Or _
                   fldObj.Name = "FieldCartellinoA3" Or _
                   fldObj.Name = "FieldCartellinoB3" Or _
                   fldObj.Name = "FieldCartellinoC3" Or _
                   fldObj.Name = "FieldCartellinoA1" Or _
                   fldObj.Name = "FieldCartellino" Or _
                   fldObj.Name = "FieldCartellino2" Or _
                   fldObj.Name = "FieldCartellino3" Or _
                   fldObj.Name = "FieldCartellino4" Then
                    ' legge altezza larghezza e pos. del campo
                    heightValue = fldObj.Height
                    leftValue = fldObj.Left
                    topValue = fldObj.Top
                    widthValue = fldObj.Width

                    ' Fields skipped by this check keep both their font and their bounds, because
                    ' the bounds are restored only inside this branch.
                    If fldObj.Font.Size - 1 > 0 Then
                        ' setta campo di testo
                        Dim myFont As Font = New Font(fldObj.Font.FontFamily, fldObj.Font.Size - 1, fldObj.Font.Style)
                        fldObj.ApplyFont(myFont)

                        'ripristina altezza larghezza e pos. del campo di testo
                        fldObj.Height = heightValue
                        fldObj.Left = leftValue
                        fldObj.Top = topValue
                        fldObj.Width = widthValue
                    End If
                End If
            End If
        Next
        ' Same order as in the enlarge handler: save the current page, refresh, read the new total
        ' from the last page, then go back to the saved page.
        PreviewPage = CrystalReportViewer.GetCurrentPageNumber
        Me.CrystalReportViewer.RefreshReport()
        CrystalReportViewer.ShowLastPage()
        Me.ReportTotPageNum = CrystalReportViewer.GetCurrentPageNumber
        CrystalReportViewer.ShowNthPage(PreviewPage)

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BtnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStampa.Click
        Me.CrystalReportViewer.PrintReport()
    End Sub
    ''' <summary>
    ''' Each navigation button moves the viewer and then rewrites the page box from the new current
    ''' page and the saved total.
    ''' </summary>
    Private Sub BtnFirstPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirstPreview.Click
        Me.CrystalReportViewer.ShowFirstPage()
        UpdateCurrentPageTextBox()
    End Sub
    Private Sub BtnPrevPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevPreview.Click
        Me.CrystalReportViewer.ShowPreviousPage()
        UpdateCurrentPageTextBox()
    End Sub
    Private Sub BtnNextPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNextPreview.Click
        Me.CrystalReportViewer.ShowNextPage()
        UpdateCurrentPageTextBox()
    End Sub
    Private Sub BtnLastPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLastPreview.Click
        Me.CrystalReportViewer.ShowLastPage()
        UpdateCurrentPageTextBox()
    End Sub
    Private Sub CrystalReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer.Load
        ' Jumping to the last page is how the total is found, since that page's number equals the
        ' page count.
        Me.CrystalReportViewer.ShowLastPage()

        'Salva il numero totale delle pagine
        Me.ReportTotPageNum = Me.CrystalReportViewer.GetCurrentPageNumber

        ' Goes back to page one after the count is taken. The starting zoom of 1 is the same value
        ' the page-width button passes.
        Me.CrystalReportViewer.ShowFirstPage()
        'Imposta lo zoom iniziale
        Me.CrystalReportViewer.Zoom(1)

        UpdateCurrentPageTextBox()
    End Sub

    ''' <summary>
    ''' Shows "current / total", e.g. "3 / 12", with the total taken from the saved value.
    ''' </summary>
    Private Sub UpdateCurrentPageTextBox()
        Me.tBCurrPageNum.Text = _
            Me.CrystalReportViewer.GetCurrentPageNumber().ToString() & " / " & _
            Me.ReportTotPageNum.ToString()
    End Sub
    ''' <summary>
    ''' Turns the combo index into a zoom percent: index 0 gives 400, index 3 gives 150, and index 7
    ''' gives 25. The &gt;= 0 check matters because the two zoom buttons set SelectedIndex to -1,
    ''' which raises this event. Without the check, clearing the combo would change the zoom again.
    ''' </summary>
    Private Sub CbZoomPreview_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbZoomPreview.SelectedIndexChanged
        If Me.CbZoomPreview.SelectedIndex >= 0 Then
            Dim ZoomValue As Integer

            If Me.CbZoomPreview.SelectedIndex = 0 Then
                '400%
                ZoomValue = 400

            ElseIf Me.CbZoomPreview.SelectedIndex = 1 Then
                '300%
                ZoomValue = 300

            ElseIf Me.CbZoomPreview.SelectedIndex = 2 Then
                '200%
                ZoomValue = 200

            ElseIf Me.CbZoomPreview.SelectedIndex = 3 Then
                '150%
                ZoomValue = 150

            ElseIf Me.CbZoomPreview.SelectedIndex = 4 Then
                '100%
                ZoomValue = 100

            ElseIf Me.CbZoomPreview.SelectedIndex = 5 Then
                '75%
                ZoomValue = 75

            ElseIf Me.CbZoomPreview.SelectedIndex = 6 Then
                '50%
                ZoomValue = 50

            ElseIf Me.CbZoomPreview.SelectedIndex = 7 Then
                '25%
                ZoomValue = 25

            Else
                ' Any index above 7 falls back to 1, the same value the page-width button uses.
                ZoomValue = 1

            End If
            Me.CrystalReportViewer.Zoom(ZoomValue)

        End If
    End Sub
    ''' <summary>
    ''' Sets page-width zoom, then clears the combo so no percent looks selected. The -1 index is
    ''' ignored by the combo's handler.
    ''' </summary>
    Private Sub BtnZoomLargPagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZoomLargPagina.Click
        'imposta larghezza pagina
        Me.CrystalReportViewer.Zoom(1)

        'disabilita il cbx di zoom
        Me.CbZoomPreview.SelectedIndex = -1
    End Sub
    Private Sub BtnZoomPaginaInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZoomPaginaInt.Click
        ' Passes 2 instead of a percent, then clears the combo just as the page-width button does.
        Me.CrystalReportViewer.Zoom(2)

        'disabilita il cbx di zoom
        Me.CbZoomPreview.SelectedIndex = -1
    End Sub
    Private Sub BtnExportPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportPreview.Click
        Try
            ' Any exception from the export is shown in a message box titled with the product name
            ' and is not thrown again.
            Me.CrystalReportViewer.ExportReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub
    ''' <summary>
    ''' Unsuppresses every BoxObject in the report when the box is checked and suppresses them all
    ''' when it is unchecked. Boxes are not filtered by name. ImageIndex 1 or 0 changes the
    ''' checkbox's picture to match. Both branches refresh the viewer and go back to the saved page.
    ''' </summary>
    Private Sub CBPrintLblBorder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBPrintLblBorder.CheckedChanged
        Dim myReportDocument As ReportDocument = CType(CrystalReportViewer.ReportSource, ReportDocument)
        Dim repObj As ReportObject
        Dim boxObj As BoxObject
        Dim PreviewPage As Integer = 0

        If CBPrintLblBorder.Checked Then
            CBPrintLblBorder.ImageIndex = 1
            Me.Cursor = Cursors.WaitCursor

            ' Every box object is switched, so any box added to the report layout will follow this
            ' checkbox too.
            For Each repObj In myReportDocument.ReportDefinition.ReportObjects
                If repObj.Kind = ReportObjectKind.BoxObject Then
                    'converte in BoxObject
                    boxObj = CType(repObj, BoxObject)
                    boxObj.ObjectFormat.EnableSuppress = False
                End If
            Next

            PreviewPage = CrystalReportViewer.GetCurrentPageNumber
            Me.CrystalReportViewer.RefreshReport()
            ' Brings the user back to the page they were viewing before the refresh.
            CrystalReportViewer.ShowNthPage(PreviewPage)
            Me.Cursor = Cursors.Default
        Else
            CBPrintLblBorder.ImageIndex = 0
            Me.Cursor = Cursors.WaitCursor

            For Each repObj In myReportDocument.ReportDefinition.ReportObjects
                If repObj.Kind = ReportObjectKind.BoxObject Then
                    'converte in BoxObject
                    boxObj = CType(repObj, BoxObject)
                    boxObj.ObjectFormat.EnableSuppress = True
                End If
            Next

            PreviewPage = CrystalReportViewer.GetCurrentPageNumber
            Me.CrystalReportViewer.RefreshReport()
            CrystalReportViewer.ShowNthPage(PreviewPage)
            Me.Cursor = Cursors.Default
        End If

    End Sub
End Class
