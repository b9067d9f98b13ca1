' Builds a Crystal Reports print preview of button labels when the preview button is clicked,
' using one of eight report layouts picked by the form's radio buttons. The paper layouts shrink
' and shift each named label field inward by a printer-dependent height inset and left margin. The
' Dymo layouts keep each field's designed geometry. Both kinds apply the font, color and
' horizontal alignment chosen on the form. Free paper binds the Pulsantiera table directly; every
' other layout first measures its label fields, passes those sizes to a FillDatasetCartellini
' call, binds DatasetCartellini's Cartellino table, and only then edits the fields. The configured
' report goes to a modal ReportPreview whose buttons, caption and tooltips come from form state
' and localized resources, and the window and all reports are disposed when it closes.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Resources



Partial Public Class FormView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the Pulsantiera table has at least one row. Otherwise it configures
    ''' exactly one report per click, chosen by the first checked layout radio in this order: free
    ''' paper, 6-button paper, Dymo 24 6, Dymo 12 6, 3-button paper, Dymo 24 3, Dymo 12 3, single
    ''' module.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click

        ' All eight report instances are created on every click, before the row check, even though
        ' at most one is bound to the viewer; the loop after the dialog disposes all of them
        ' together.
        Dim rptCart As New ReportPulsantiere
        Dim rptCart6Pul As New ReportCartellini6Pulsanti
        Dim rptCart3Pul As New REportCartellini3Pulsanti
        Dim rptCart6PulDymo24mm As New ReportCartellini6Pulsanti_Dymo24
        Dim rptCart3PulDymo24mm As New REportCartellini3Pulsanti_Dymo24
        Dim rptCart6PulDymo12mm As New ReportCartellini6Pulsanti_Dymo12
        Dim rptCart3PulDymo12mm As New REportCartellini3Pulsanti_Dymo12
        Dim rptCartSingolo As New ReportCartellinoSingolo

        ' Modal preview window that receives the configured report as its viewer's ReportSource.
        ' It is disposed here both on the no-layout exit and after the dialog closes.
        Dim prvwForm As New ReportPreview
        ' Extra downward offset added to every adjusted paper field's Top. It is nonzero (30) only
        ' for the non-standard printer with the 3-button paper layout; every other combination
        ' leaves it at 0.
        Dim PosZero As Integer = 0
        ' The four measured label heights carry 6-button names but are reused for the 3-button and
        ' single-module layouts too. They are computed before the fill call and passed to it in A,
        ' B, C, D order, with the width between A and B.
        Dim HeightCartellini6PulSez3A As Integer
        Dim HeightCartellini6PulSez3B As Integer
        Dim HeightCartellini6PulSez3C As Integer
        Dim HeightCartellini6PulSez3D As Integer
        ' Scratch geometry shared by every adjustment loop. Each matching field recomputes Height,
        ' PosTop and Width from its own current values, so nothing carries over between fields
        ' except PosLeft when no alignment branch matches.
        Dim Height As Integer
        Dim PosTop As Integer
        Dim PosLeft As Integer
        ' Horizontal inset taken off each paper label's width. The chosen alignment decides
        ' whether it comes off the left side, the right side or half from each.
        Dim CartaMargineSinistro As Integer
        ' As a local enum this starts at zero. If none of the three alignment radios is checked it
        ' stays there, matches none of the alignment branches in the loops, and PosLeft is then
        ' not recomputed for the field.
        Dim align As CrystalDecisions.Shared.Alignment
        ' numero intero usato per calcolare la corrispondenza della larghezza del report nella anteprima
        Dim Width As Integer

        ' Width of the first label field after the margin is subtracted. Only that field's width
        ' is measured, and that one value is passed to the dataset fill for all four labels.
        Dim CartW As Integer
        ' Total vertical inset removed from each paper label's height. Half of it is added to Top,
        ' so the shrunken box loses the same amount at top and bottom unless PosZero is nonzero.
        Dim CartH As Integer

        ' Insets depend on printer and paper type. The standard printer uses a 120 height inset
        ' with margins from 120 to 240; the other printer uses a 60 height inset with smaller
        ' margins. The Dymo layouts fall into the Else branches here, but their branches below
        ' never read these values.
        If RbPritetixStandard.Checked Then
            PosZero = 0
            If RBCartaLibera.Checked Then
                CartH = 120
                CartaMargineSinistro = 120
            ElseIf RBCarta6Pulsanti.Checked Then
                CartH = 120
                CartaMargineSinistro = 120
            ElseIf RBCarta3Pulsanti.Checked Then
                ' 3-button paper on the standard printer gets a wider margin (220) than free or
                ' 6-button paper (120).
                CartH = 120
                CartaMargineSinistro = 220
            ElseIf RBCartaModuloSingolo.Checked Then
                CartH = 120
                ' Single module on the standard printer has the widest margin of all paper
                ' layouts, 240.
                CartaMargineSinistro = 240
            Else
                CartH = 120
                CartaMargineSinistro = 120
            End If
        Else
            ' Non-standard printer: half the standard height inset (60), with margins of 90 or 160
            ' depending on the paper.
            PosZero = 0
            If RBCartaLibera.Checked Then
                CartH = 60
                CartaMargineSinistro = 90
            ElseIf RBCarta6Pulsanti.Checked Then
                CartH = 60
                CartaMargineSinistro = 90
            ElseIf RBCarta3Pulsanti.Checked Then
                ' Only this combination adds the extra 30. With CartH 60 a field's Top gains 30 +
                ' 30 = 60 while its Height loses 60, so the bottom edge stays where it was
                ' designed and only the top edge moves down.
                PosZero = 30
                CartH = 60
                CartaMargineSinistro = 160
            ElseIf RBCartaModuloSingolo.Checked Then
                CartH = 60
                CartaMargineSinistro = 160
            Else
                CartH = 60
                CartaMargineSinistro = 90
            End If
        End If

        ' With no Pulsantiera rows the click has no effect: the cursor does not change, no report
        ' is configured and no dialog opens.
        If (DatasetPulsantiere.Pulsantiera.Rows.Count > 0) Then
            ' The wait cursor covers report setup and the whole time the modal dialog is open. It
            ' returns to Default on the no-layout exit and after the preview is disposed.
            Cursor = Cursors.WaitCursor


            ' Map the alignment radios onto the Crystal alignment. It is used twice: for the text
            ' inside each field and to decide which side of the box the margin is taken from.
            If RBtnLeftAlign.Checked = True Then
                align = CrystalDecisions.Shared.Alignment.LeftAlign
            ElseIf RBtnCenterAlign.Checked = True Then
                align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign
            ElseIf RBtnRightAlign.Checked = True Then
                align = CrystalDecisions.Shared.Alignment.RightAlign
            End If

            ' Free paper binds the Pulsantiera table directly, with no measuring step and no
            ' dataset fill, and then adjusts the named label fields in each of its three sections
            ' with the same inset rules.
            If RBCartaLibera.Checked Then


                rptCart.SetDataSource(DatasetPulsantiere.Tables("Pulsantiera"))
                'Section3:A6...B6...C6...D6...E6...F6 : Section10:A3...B3...C3 : Section8:A1
                ' Recupera un oggetto Report per volta  dalla sezione 3
                For i As Integer = 0 To rptCart.Section3.ReportObjects.Count - 1

                    ' Only FieldObjects are considered. Other object kinds in the section, and
                    ' FieldObjects with names outside the list below, keep their designed geometry
                    ' and font.
                    If rptCart.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                        ' The cast relies on the Kind check just above. An object of another kind
                        ' never reaches it.
                        myFieldObject = CType(rptCart.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellinoA6" Or _
                           myFieldObject.Name = "FieldCartellinoB6" Or _
                           myFieldObject.Name = "FieldCartellinoC6" Or _
                           myFieldObject.Name = "FieldCartellinoD6" Or _
                           myFieldObject.Name = "FieldCartellinoE6" Or _
                           myFieldObject.Name = "FieldCartellinoF6" Then
                            ' Worked example on the standard printer with free paper (CartH 120,
                            ' margin 120): a field at Top 100 with Height 500 becomes Height 380
                            ' at Top 100 + 60 + 0 = 160, so 60 is trimmed from both its top and
                            ' its bottom.
                            Height = myFieldObject.Height - CartH
                            ' CartH / 2 is a floating-point division whose result is converted
                            ' back to Integer on assignment. It is exact here because both CartH
                            ' values in use, 120 and 60, are even.
                            PosTop = myFieldObject.Top + CartH / 2 + PosZero
                            ' Same field with Left 200, Width 2000 and margin 120. Centered gives
                            ' Left 260 and Width 1880, inset 60 on each side. Left alignment gives
                            ' Left 320, keeping the right edge at 2200. Right alignment keeps Left
                            ' 200 and pulls the right edge in to 2080.
                            If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                            ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                PosLeft = myFieldObject.Left + CartaMargineSinistro
                            ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                PosLeft = myFieldObject.Left
                            End If

                            ' Width always loses the whole margin, whatever the alignment; only
                            ' PosLeft decides which side that margin comes off.
                            Width = myFieldObject.Width - CartaMargineSinistro

                            ' On free paper the chosen font and color are applied to every
                            ' matching field without checking the automatic sizing option, unlike
                            ' the other paper layouts.
                            myFieldObject.Color = fontDialog.Color
                            myFieldObject.ApplyFont(fontDialog.Font)

                            ' The four values were all computed from the field's original geometry
                            ' before any of them is written, so the order of these assignments
                            ' does not change the result.
                            myFieldObject.Height = Height
                            myFieldObject.Left = PosLeft
                            myFieldObject.Top = PosTop
                            myFieldObject.Width = Width
                            ' Text inside the box gets the same alignment that chose its
                            ' placement.
                            myFieldObject.ObjectFormat.HorizontalAlignment = align

                        End If
                    End If
                Next

                ' Section10 holds the three-label row and is adjusted with the same CartH, margin
                ' and alignment rules as Section3.
                For i As Integer = 0 To rptCart.Section10.ReportObjects.Count - 1

                    If rptCart.Section10.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                        myFieldObject = CType(rptCart.Section10.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellinoA3" Or _
                           myFieldObject.Name = "FieldCartellinoB3" Or _
                           myFieldObject.Name = "FieldCartellinoC3" Then

                            Height = myFieldObject.Height - CartH
                            ' On free paper PosZero is 0 for both printers, so Top moves down by
                            ' exactly CartH / 2: 60 on the standard printer, 30 on the other.
                            PosTop = myFieldObject.Top + CartH / 2 + PosZero
                            If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                            ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                PosLeft = myFieldObject.Left + CartaMargineSinistro
                            ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                PosLeft = myFieldObject.Left
                            End If

                            Width = myFieldObject.Width - CartaMargineSinistro

                            myFieldObject.Color = fontDialog.Color
                            myFieldObject.ApplyFont(fontDialog.Font)

                            myFieldObject.Height = Height
                            myFieldObject.Left = PosLeft
                            myFieldObject.Top = PosTop
                            myFieldObject.Width = Width
                            myFieldObject.ObjectFormat.HorizontalAlignment = align

                        End If
                    End If
                Next

                ' Section8 has only one label field to adjust, FieldCartellinoA1.
                For i As Integer = 0 To rptCart.Section8.ReportObjects.Count - 1

                    If rptCart.Section8.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                        myFieldObject = CType(rptCart.Section8.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellinoA1" Then
                            ' Non-standard printer example (CartH 60, margin 90): Height 500
                            ' becomes 440, Top moves down 30, and Width 2000 becomes 1910.
                            Height = myFieldObject.Height - CartH
                            PosTop = myFieldObject.Top + CartH / 2 + PosZero
                            If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                ' With margin 90 a centered box shifts right by 45. Every margin
                                ' in use is even, so halving never leaves a fraction to round.
                                PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                            ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                PosLeft = myFieldObject.Left + CartaMargineSinistro
                            ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                PosLeft = myFieldObject.Left
                            End If

                            Width = myFieldObject.Width - CartaMargineSinistro

                            myFieldObject.Color = fontDialog.Color
                            myFieldObject.ApplyFont(fontDialog.Font)

                            myFieldObject.Height = Height
                            myFieldObject.Left = PosLeft
                            myFieldObject.Top = PosTop
                            myFieldObject.Width = Width
                            myFieldObject.ObjectFormat.HorizontalAlignment = align
                        End If
                    End If
                Next

                ' Only this report is handed to the viewer; the other seven instances stay unused
                ' until the disposal loop.
                prvwForm.CrystalReportViewer.ReportSource = rptCart

            ElseIf RBCarta6Pulsanti.Checked Then

                ' Measuring happens before the fields are edited, so the fill sees the same
                ' reduced sizes the loop below will assign. Measuring after the loop would
                ' subtract CartH and the margin a second time.
                If RbPritetixStandard.Checked Then
                    ' Heights are read by field name from the designed report, each reduced by
                    ' CartH, while width is reduced by the margin, matching what the loop later
                    ' assigns to every field.
                    HeightCartellini6PulSez3A = rptCart6Pul.Section3.ReportObjects("FieldCartellino").Height - CartH
                    CartW = rptCart6Pul.Section3.ReportObjects("FieldCartellino").Width - CartaMargineSinistro
                    HeightCartellini6PulSez3B = rptCart6Pul.Section3.ReportObjects("FieldCartellino2").Height - CartH
                    HeightCartellini6PulSez3C = rptCart6Pul.Section3.ReportObjects("FieldCartellino3").Height - CartH
                    HeightCartellini6PulSez3D = rptCart6Pul.Section3.ReportObjects("FieldCartellino4").Height - CartH
                Else
                    ' The non-standard printer reads its sizes from MetalDxSection3 only. The
                    ' MetalSx fields adjusted further down are edited but never measured.
                    HeightCartellini6PulSez3A = rptCart6Pul.MetalDxSection3.ReportObjects("MetalDxCartellino").Height - CartH
                    CartW = rptCart6Pul.MetalDxSection3.ReportObjects("MetalDxCartellino").Width - CartaMargineSinistro
                    HeightCartellini6PulSez3B = rptCart6Pul.MetalDxSection3.ReportObjects("MetalDxCartellino2").Height - CartH
                    HeightCartellini6PulSez3C = rptCart6Pul.MetalDxSection3.ReportObjects("MetalDxCartellino3").Height - CartH
                    HeightCartellini6PulSez3D = rptCart6Pul.MetalDxSection3.ReportObjects("MetalDxCartellino4").Height - CartH

                End If

                ' The fill must finish before SetDataSource binds the Cartellino table. Its last
                ' argument says whether the metal printer radio is checked.
                FillDatasetCartellini6Pulsanti(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, RbPritetixMetal.Checked)

                rptCart6Pul.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                ' Only the sections for the selected printer are adjusted: Section3 for standard,
                ' and both MetalDx and MetalSx sections otherwise.
                If RbPritetixStandard.Checked Then
                    ' Recupera un oggetto Report per volta  dalla sezione 3
                    For i As Integer = 0 To rptCart6Pul.Section3.ReportObjects.Count - 1

                        If rptCart6Pul.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                            myFieldObject = CType(rptCart6Pul.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "FieldCartellino" Or _
                               myFieldObject.Name = "FieldCartellino2" Or _
                               myFieldObject.Name = "FieldCartellino3" Or _
                               myFieldObject.Name = "FieldCartellino4" Then
                                Height = myFieldObject.Height - CartH
                                ' Example on the standard printer with 6-button paper (CartH 120,
                                ' margin 120, PosZero 0): a field at Top 300 with Height 800 ends
                                ' at Top 360 with Height 680.
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                ' With automatic text sizing checked, the designed font and color
                                ' are kept, but the geometry and alignment are still changed.
                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                                myFieldObject.ObjectFormat.HorizontalAlignment = align


                            End If
                        End If
                    Next

                Else

                    ' Right-side metal labels, the same fields whose sizes were measured and
                    ' passed to the fill.
                    For i As Integer = 0 To rptCart6Pul.MetalDxSection3.ReportObjects.Count - 1
                        If rptCart6Pul.MetalDxSection3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                            myFieldObject = CType(rptCart6Pul.MetalDxSection3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "MetalDxCartellino" Or _
                               myFieldObject.Name = "MetalDxCartellino2" Or _
                               myFieldObject.Name = "MetalDxCartellino3" Or _
                               myFieldObject.Name = "MetalDxCartellino4" Then
                                Height = myFieldObject.Height - CartH
                                ' Non-standard 6-button example (CartH 60, PosZero 0): Top rises
                                ' by 30 and Height falls by 60, trimming 30 from each end.
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If

                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                                myFieldObject.ObjectFormat.HorizontalAlignment = align

                            End If
                        End If
                    Next

                    ' Left-side metal labels get the same inset as the right side, so both columns
                    ' end up the same size if they were designed the same size.
                    For i As Integer = 0 To rptCart6Pul.MetalSxSection3.ReportObjects.Count - 1
                        If rptCart6Pul.MetalSxSection3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                            myFieldObject = CType(rptCart6Pul.MetalSxSection3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "MetalSxCartellino" Or _
                                myFieldObject.Name = "MetalSxCartellino2" Or _
                                myFieldObject.Name = "MetalSxCartellino3" Or _
                                myFieldObject.Name = "MetalSxCartellino4" Then
                                Height = myFieldObject.Height - CartH
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If

                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                                myFieldObject.ObjectFormat.HorizontalAlignment = align

                            End If
                        End If
                    Next

                End If

                ' The same report instance now carries the bound Cartellino data and the edited
                ' fields.
                prvwForm.CrystalReportViewer.ReportSource = rptCart6Pul

            ElseIf RBDymo24_6Pulsanti.Checked = True Then
                ' Dymo layouts measure fields exactly as designed, with no CartH or margin
                ' subtracted, and always pass False as the metal flag, whatever printer radio is
                ' checked.
                HeightCartellini6PulSez3A = rptCart6PulDymo24mm.Section3.ReportObjects("FieldCartellino").Height
                CartW = rptCart6PulDymo24mm.Section3.ReportObjects("FieldCartellino").Width
                HeightCartellini6PulSez3B = rptCart6PulDymo24mm.Section3.ReportObjects("FieldCartellino2").Height
                HeightCartellini6PulSez3C = rptCart6PulDymo24mm.Section3.ReportObjects("FieldCartellino3").Height
                HeightCartellini6PulSez3D = rptCart6PulDymo24mm.Section3.ReportObjects("FieldCartellino4").Height
                FillDatasetCartellini6Pulsanti(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, False)

                ' Binding follows the fill, as in the paper layouts.
                rptCart6PulDymo24mm.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                ' Recupera un oggetto Report per volta  dalla sezione 3
                For i As Integer = 0 To rptCart6PulDymo24mm.Section3.ReportObjects.Count - 1
                    ' The Dymo loop skips the inset arithmetic entirely; only font, color and
                    ' alignment change.
                    If rptCart6PulDymo24mm.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                        myFieldObject = CType(rptCart6PulDymo24mm.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellino" Or _
                           myFieldObject.Name = "FieldCartellino2" Or _
                           myFieldObject.Name = "FieldCartellino3" Or _
                           myFieldObject.Name = "FieldCartellino4" Then
                            ' With automatic sizing off, the geometry is read before ApplyFont and
                            ' written back after it, so the box ends with the size and position it
                            ' had before the font change.
                            If CBAutoSizeText.Checked = False Then
                                Height = myFieldObject.Height
                                PosLeft = myFieldObject.Left
                                PosTop = myFieldObject.Top
                                Width = myFieldObject.Width
                                myFieldObject.Color = fontDialog.Color
                                myFieldObject.ApplyFont(fontDialog.Font)
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width

                            End If
                            ' Alignment is applied even when automatic sizing is on; only the
                            ' font, color and geometry round-trip are skipped.
                            myFieldObject.ObjectFormat.HorizontalAlignment = align

                        End If
                    End If
                Next

                prvwForm.CrystalReportViewer.ReportSource = rptCart6PulDymo24mm

            ElseIf RBDymo12_6Pulsanti.Checked = True Then
                ' Same flow as the 24 mm layout, against the 12 mm report instance.
                HeightCartellini6PulSez3A = rptCart6PulDymo12mm.Section3.ReportObjects("FieldCartellino").Height
                CartW = rptCart6PulDymo12mm.Section3.ReportObjects("FieldCartellino").Width
                HeightCartellini6PulSez3B = rptCart6PulDymo12mm.Section3.ReportObjects("FieldCartellino2").Height
                HeightCartellini6PulSez3C = rptCart6PulDymo12mm.Section3.ReportObjects("FieldCartellino3").Height
                HeightCartellini6PulSez3D = rptCart6PulDymo12mm.Section3.ReportObjects("FieldCartellino4").Height
                FillDatasetCartellini6Pulsanti(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, False)

                rptCart6PulDymo12mm.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                ' Recupera un oggetto Report per volta  dalla sezione 3
                For i As Integer = 0 To rptCart6PulDymo12mm.Section3.ReportObjects.Count - 1
                    If rptCart6PulDymo12mm.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene all'articolo

                        myFieldObject = CType(rptCart6PulDymo12mm.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellino" Or _
                                                  myFieldObject.Name = "FieldCartellino2" Or _
                                                  myFieldObject.Name = "FieldCartellino3" Or _
                                                  myFieldObject.Name = "FieldCartellino4" Then

                            ' Same read–apply font–write back sequence as the 24 mm branch,
                            ' keeping the box geometry fixed across the font change.
                            If CBAutoSizeText.Checked = False Then
                                Height = myFieldObject.Height
                                PosLeft = myFieldObject.Left
                                PosTop = myFieldObject.Top
                                Width = myFieldObject.Width
                                myFieldObject.Color = fontDialog.Color
                                myFieldObject.ApplyFont(fontDialog.Font)
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width

                            End If
                            myFieldObject.ObjectFormat.HorizontalAlignment = align

                        End If
                    End If
                Next

                ' Only the 12 mm six-label report is shown on this path.
                prvwForm.CrystalReportViewer.ReportSource = rptCart6PulDymo12mm

            ElseIf RBCarta3Pulsanti.Checked Then

                ' 3-button paper mirrors the 6-button flow. Its metal variant lives in a single
                ' MetalSection3, and its sizes go to FillDatasetCartellini3Pulsanti.
                If RbPritetixStandard.Checked Then
                    ' Four fields are measured even though the layout is named for three buttons,
                    ' because the report is looked up for four named label fields.
                    HeightCartellini6PulSez3A = rptCart3Pul.Section3.ReportObjects("FieldCartellino").Height - CartH
                    CartW = rptCart3Pul.Section3.ReportObjects("FieldCartellino").Width - CartaMargineSinistro
                    HeightCartellini6PulSez3B = rptCart3Pul.Section3.ReportObjects("FieldCartellino2").Height - CartH
                    HeightCartellini6PulSez3C = rptCart3Pul.Section3.ReportObjects("FieldCartellino3").Height - CartH
                    HeightCartellini6PulSez3D = rptCart3Pul.Section3.ReportObjects("FieldCartellino4").Height - CartH

                Else
                    ' Non-standard example (CartH 60, margin 160): a field 600 high and 3000 wide
                    ' is measured as 540 high and 2840 wide.
                    HeightCartellini6PulSez3A = rptCart3Pul.MetalSection3.ReportObjects("MetalCartellino").Height - CartH
                    CartW = rptCart3Pul.MetalSection3.ReportObjects("MetalCartellino").Width - CartaMargineSinistro
                    HeightCartellini6PulSez3B = rptCart3Pul.MetalSection3.ReportObjects("MetalCartellino2").Height - CartH
                    HeightCartellini6PulSez3C = rptCart3Pul.MetalSection3.ReportObjects("MetalCartellino3").Height - CartH
                    HeightCartellini6PulSez3D = rptCart3Pul.MetalSection3.ReportObjects("MetalCartellino4").Height - CartH

                End If

                ' Sizes and the metal flag go to the 3-button fill, which must complete before the
                ' Cartellino table is bound below.
                FillDatasetCartellini3Pulsanti(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, RbPritetixMetal.Checked)

                rptCart3Pul.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                If RbPritetixStandard.Checked Then
                    ' Recupera un oggetto Report per volta  dalla sezione 3
                    For i As Integer = 0 To rptCart3Pul.Section3.ReportObjects.Count - 1

                        If rptCart3Pul.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene al report

                            myFieldObject = CType(rptCart3Pul.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "FieldCartellino" Or _
                               myFieldObject.Name = "FieldCartellino2" Or _
                               myFieldObject.Name = "FieldCartellino3" Or _
                               myFieldObject.Name = "FieldCartellino4" Then
                                Height = myFieldObject.Height - CartH
                                ' For the standard printer PosZero is 0 here, so Top moves down by
                                ' 60.
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    ' Standard 3-button margin 220: centered shifts Left by 110,
                                    ' left alignment by 220, right alignment by 0, and Width
                                    ' always loses 220.
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                                myFieldObject.ObjectFormat.HorizontalAlignment = align

                            End If
                        End If
                    Next

                Else
                    ' Non-standard printer: only the fields in MetalSection3 are adjusted;
                    ' Section3 keeps its design.
                    For i As Integer = 0 To rptCart3Pul.MetalSection3.ReportObjects.Count - 1

                        If rptCart3Pul.MetalSection3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene al report

                            myFieldObject = CType(rptCart3Pul.MetalSection3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "MetalCartellino" Or _
                               myFieldObject.Name = "MetalCartellino2" Or _
                               myFieldObject.Name = "MetalCartellino3" Or _
                               myFieldObject.Name = "MetalCartellino4" Then

                                Height = myFieldObject.Height - CartH
                                ' Top + 30 + 30 with Height - 60 keeps the bottom edge fixed, as
                                ' traced at the printer setup above.
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                                myFieldObject.ObjectFormat.HorizontalAlignment = align
                            End If
                        End If

                    Next

                End If

                prvwForm.CrystalReportViewer.ReportSource = rptCart3Pul

            ElseIf RBDymo24_3Pulsanti.Checked = True Then
                ' The 3-button Dymo 24 mm layout measures its four fields unreduced and passes
                ' False as the metal flag, like the 6-button Dymo layouts.
                HeightCartellini6PulSez3A = rptCart3PulDymo24mm.Section3.ReportObjects("FieldCartellino").Height
                CartW = rptCart3PulDymo24mm.Section3.ReportObjects("FieldCartellino").Width
                HeightCartellini6PulSez3B = rptCart3PulDymo24mm.Section3.ReportObjects("FieldCartellino2").Height
                HeightCartellini6PulSez3C = rptCart3PulDymo24mm.Section3.ReportObjects("FieldCartellino3").Height
                HeightCartellini6PulSez3D = rptCart3PulDymo24mm.Section3.ReportObjects("FieldCartellino4").Height
                ' The 3-button fill receives the designed sizes, since no inset is applied on Dymo
                ' layouts.
                FillDatasetCartellini3Pulsanti(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, False)

                rptCart3PulDymo24mm.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                ' Recupera un oggetto Report per volta  dalla sezione 3
                For i As Integer = 0 To rptCart3PulDymo24mm.Section3.ReportObjects.Count - 1
                    If rptCart3PulDymo24mm.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene al report

                        myFieldObject = CType(rptCart3PulDymo24mm.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellino" Or _
                                                  myFieldObject.Name = "FieldCartellino2" Or _
                                                  myFieldObject.Name = "FieldCartellino3" Or _
                                                  myFieldObject.Name = "FieldCartellino4" Then
                            ' Font change inside a geometry round-trip, so the designed box is
                            ' kept.
                            If CBAutoSizeText.Checked = False Then
                                Height = myFieldObject.Height
                                PosLeft = myFieldObject.Left
                                PosTop = myFieldObject.Top
                                Width = myFieldObject.Width
                                myFieldObject.Color = fontDialog.Color
                                myFieldObject.ApplyFont(fontDialog.Font)
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                            End If
                            ' Alignment applies whether or not automatic sizing is checked.
                            myFieldObject.ObjectFormat.HorizontalAlignment = align
                        End If
                    End If

                Next

                prvwForm.CrystalReportViewer.ReportSource = rptCart3PulDymo24mm

            ElseIf RBDymo12_3Pulsanti.Checked = True Then
                ' Same flow as the 3-button 24 mm layout, against the 12 mm report instance.
                HeightCartellini6PulSez3A = rptCart3PulDymo12mm.Section3.ReportObjects("FieldCartellino").Height
                CartW = rptCart3PulDymo12mm.Section3.ReportObjects("FieldCartellino").Width
                HeightCartellini6PulSez3B = rptCart3PulDymo12mm.Section3.ReportObjects("FieldCartellino2").Height
                HeightCartellini6PulSez3C = rptCart3PulDymo12mm.Section3.ReportObjects("FieldCartellino3").Height
                HeightCartellini6PulSez3D = rptCart3PulDymo12mm.Section3.ReportObjects("FieldCartellino4").Height
                ' The metal flag is fixed at False here as in every Dymo branch.
                FillDatasetCartellini3Pulsanti(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, False)

                rptCart3PulDymo12mm.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                ' Recupera un oggetto Report per volta  dalla sezione 3
                For i As Integer = 0 To rptCart3PulDymo12mm.Section3.ReportObjects.Count - 1
                    If rptCart3PulDymo12mm.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                        Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene al report

                        myFieldObject = CType(rptCart3PulDymo12mm.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                        If myFieldObject.Name = "FieldCartellino" Or _
                                                  myFieldObject.Name = "FieldCartellino2" Or _
                                                  myFieldObject.Name = "FieldCartellino3" Or _
                                                  myFieldObject.Name = "FieldCartellino4" Then
                            ' Skipped entirely when automatic sizing is on, leaving font, color
                            ' and geometry as designed.
                            If CBAutoSizeText.Checked = False Then

                                Height = myFieldObject.Height
                                PosLeft = myFieldObject.Left
                                PosTop = myFieldObject.Top
                                Width = myFieldObject.Width
                                myFieldObject.Color = fontDialog.Color
                                myFieldObject.ApplyFont(fontDialog.Font)

                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width

                            End If
                            ' Only alignment is applied on every matching field.
                            myFieldObject.ObjectFormat.HorizontalAlignment = align
                        End If
                    End If
                Next

                prvwForm.CrystalReportViewer.ReportSource = rptCart3PulDymo12mm

            ElseIf RBCartaModuloSingolo.Checked = True Then

                ' Single module measures like 3-button paper, reading MetalSection3 for the
                ' non-standard printer, and fills through FillDatasetCartellinoSingolo.
                If RbPritetixStandard.Checked Then
                    ' Standard margin here is 240, so a field 3000 wide is measured as 2760 wide.
                    HeightCartellini6PulSez3A = rptCartSingolo.Section3.ReportObjects("FieldCartellino").Height - CartH
                    CartW = rptCartSingolo.Section3.ReportObjects("FieldCartellino").Width - CartaMargineSinistro
                    HeightCartellini6PulSez3B = rptCartSingolo.Section3.ReportObjects("FieldCartellino2").Height - CartH
                    HeightCartellini6PulSez3C = rptCartSingolo.Section3.ReportObjects("FieldCartellino3").Height - CartH
                    HeightCartellini6PulSez3D = rptCartSingolo.Section3.ReportObjects("FieldCartellino4").Height - CartH

                Else
                    HeightCartellini6PulSez3A = rptCartSingolo.MetalSection3.ReportObjects("MetalCartellino").Height - CartH
                    CartW = rptCartSingolo.MetalSection3.ReportObjects("MetalCartellino").Width - CartaMargineSinistro
                    HeightCartellini6PulSez3B = rptCartSingolo.MetalSection3.ReportObjects("MetalCartellino2").Height - CartH
                    HeightCartellini6PulSez3C = rptCartSingolo.MetalSection3.ReportObjects("MetalCartellino3").Height - CartH
                    HeightCartellini6PulSez3D = rptCartSingolo.MetalSection3.ReportObjects("MetalCartellino4").Height - CartH

                End If

                ' The fill runs before SetDataSource, and the metal flag follows the metal printer
                ' radio.
                FillDatasetCartellinoSingolo(HeightCartellini6PulSez3A, CartW, HeightCartellini6PulSez3B, HeightCartellini6PulSez3C, HeightCartellini6PulSez3D, RbPritetixMetal.Checked)

                rptCartSingolo.SetDataSource(DatasetCartellini.Tables("Cartellino"))

                If RbPritetixStandard.Checked Then
                    ' Recupera un oggetto Report per volta  dalla sezione 3
                    For i As Integer = 0 To rptCartSingolo.Section3.ReportObjects.Count - 1

                        If rptCartSingolo.Section3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene al report

                            myFieldObject = CType(rptCartSingolo.Section3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "FieldCartellino" Or _
                                     myFieldObject.Name = "FieldCartellino2" Or _
                                     myFieldObject.Name = "FieldCartellino3" Or _
                                     myFieldObject.Name = "FieldCartellino4" Then
                                Height = myFieldObject.Height - CartH
                                ' PosZero is 0 for single module with either printer, so Top moves
                                ' down by exactly half of CartH.
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    ' Standard margin 240 centered moves Left by 120; the
                                    ' non-standard margin of 160 moves it by 80.
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width
                                myFieldObject.ObjectFormat.HorizontalAlignment = align
                            End If
                        End If
                    Next

                Else
                    ' Non-standard printer edits only the MetalSection3 fields, the same ones
                    ' measured above.
                    For i As Integer = 0 To rptCartSingolo.MetalSection3.ReportObjects.Count - 1

                        If rptCartSingolo.MetalSection3.ReportObjects(i).Kind = CrystalDecisions.Shared.ReportObjectKind.FieldObject Then

                            Dim myFieldObject As CrystalDecisions.CrystalReports.Engine.FieldObject 'stabilisce che l'oggetto FieldObject recuperato appartiene al report

                            myFieldObject = CType(rptCartSingolo.MetalSection3.ReportObjects(i), CrystalDecisions.CrystalReports.Engine.FieldObject)

                            If myFieldObject.Name = "MetalCartellino" Or _
                                       myFieldObject.Name = "MetalCartellino2" Or _
                                       myFieldObject.Name = "MetalCartellino3" Or _
                                       myFieldObject.Name = "MetalCartellino4" Then
                                Height = myFieldObject.Height - CartH
                                ' With CartH 60, Top moves down by 30 and Height loses 60.
                                PosTop = myFieldObject.Top + CartH / 2 + PosZero
                                If align = CrystalDecisions.Shared.Alignment.HorizontalCenterAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro / 2
                                ElseIf align = CrystalDecisions.Shared.Alignment.LeftAlign Then
                                    PosLeft = myFieldObject.Left + CartaMargineSinistro
                                ElseIf align = CrystalDecisions.Shared.Alignment.RightAlign Then
                                    PosLeft = myFieldObject.Left
                                End If

                                Width = myFieldObject.Width - CartaMargineSinistro

                                If CBAutoSizeText.Checked = False Then
                                    myFieldObject.Color = fontDialog.Color
                                    myFieldObject.ApplyFont(fontDialog.Font)
                                End If
                                myFieldObject.Height = Height
                                myFieldObject.Left = PosLeft
                                myFieldObject.Top = PosTop
                                myFieldObject.Width = Width

                                myFieldObject.ObjectFormat.HorizontalAlignment = align

                            End If
                        End If
                    Next

                End If

                ' The single-module report is the last layout option; any other selection falls to
                ' the early exit below.
                prvwForm.CrystalReportViewer.ReportSource = rptCartSingolo

            Else
                ' No layout radio is checked: the cursor is restored and the unused preview window
                ' is discarded without showing anything.
                Cursor = Cursors.Default
                prvwForm.Dispose()
                Exit Sub
            End If

            ' The preview's size buttons are enabled only for free paper with both automatic
            ' sizing options off.
            If CBAutoSizeText.Checked Or CBAutoMinSizeText.Checked Or (RBCartaLibera.Checked = False) Then
                prvwForm.BtnAumentaDim.Enabled = False
                prvwForm.BtnDiminuisciDim.Enabled = False
            Else
                prvwForm.BtnAumentaDim.Enabled = True
                prvwForm.BtnDiminuisciDim.Enabled = True
            End If

            ' The label border checkbox is offered only on free paper.
            If RBCartaLibera.Checked Then
                prvwForm.CBPrintLblBorder.Enabled = True
            Else
                prvwForm.CBPrintLblBorder.Enabled = False
            End If

            ' Caption and tooltips come from the form's resource manager in its current culture,
            ' so the preview shows the language chosen on this form.
            prvwForm.Text = FormResourceManager.GetString("FormReportPreview_Text", FormCultureInfo)
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnAumentaDim, FormResourceManager.GetString("BtnAumentaDim_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnDiminuisciDim, FormResourceManager.GetString("BtnDiminuisciDim_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnStampa, FormResourceManager.GetString("BtnStampa_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnFirstPreview, FormResourceManager.GetString("BtnFirstPreview_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnPrevPreview, FormResourceManager.GetString("BtnPrevPreview_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnNextPreview, FormResourceManager.GetString("BtnNextPreview_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnLastPreview, FormResourceManager.GetString("BtnLastPreview_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.tBCurrPageNum, FormResourceManager.GetString("tBCurrPageNum_tooltip", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.CbZoomPreview, FormResourceManager.GetString("CbZoomPreview_tooltip", FormCultureInfo))
            ' The two zoom buttons reuse the zoom combo's caption and item texts, joined as
            ' caption, colon, item: item 0 for BtnZoomLargPagina and item 1 for BtnZoomPaginaInt.
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnZoomLargPagina, FormResourceManager.GetString("CbZoomPreview_Text", FormCultureInfo) + " : " + FormResourceManager.GetString("CbZoomPreview_itemIndex0", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnZoomPaginaInt, FormResourceManager.GetString("CbZoomPreview_Text", FormCultureInfo) + " : " + FormResourceManager.GetString("CbZoomPreview_itemIndex1", FormCultureInfo))
            prvwForm.ToolTip.SetToolTip(prvwForm.BtnExportPreview, FormResourceManager.GetString("BtnExportPreview_tooltip", FormCultureInfo))

            ' Only exceptions raised while the dialog is open are caught here; errors during the
            ' report setup above are not caught by this handler.
            Try

                prvwForm.ShowDialog()

            Catch ex As Exception
                ' The message appears with the application's product name as its title, and
                ' execution then continues to the disposal below.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
            End Try
            ' A form shown with ShowDialog is not disposed when it closes. It is disposed here,
            ' after the Try, whether or not an exception was caught, and so are the reports.
            prvwForm.Dispose()
            ' The array lists all eight report instances created at the start, including the seven
            ' never bound to the viewer.
            For Each rpt As ReportDocument In New ReportDocument() {rptCart, rptCart6Pul, rptCart3Pul, rptCart6PulDymo24mm, rptCart3PulDymo24mm, rptCart6PulDymo12mm, rptCart3PulDymo12mm, rptCartSingolo}
                rpt.Dispose()
            Next

            ' Restores the normal cursor only after the dialog has closed and everything has been
            ' disposed.
            Cursor = Cursors.Default

        End If

    End Sub

End Class
