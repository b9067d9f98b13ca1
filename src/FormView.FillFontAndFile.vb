' Builds the label table DatasetCartellini from the panel rows in DatasetPulsantiere for panels
' holding six, three or one label, and handles the form's shared font, text alignment and XML save
' and open dialogs. Each fill method makes two passes over the rows whose NumCartellini matches.
' The first pass runs only when CBAutoMinSizeText is checked; it shrinks fontDialog.Font to the
' smallest size that RecuperMaxDimensioneFont fits for any label. The second pass adds one
' Cartellino row per non-empty label text. fontDialog is the shared state: LoadFontParameters
' copies its font and color into every label text box and every Pulsantiera row, and the fill
' methods read it for each label. The save path writes DatasetPulsantiere to XML only from the
' FileOk handler of saveFileDialog, not from the button click.
Imports System.IO

Partial Public Class FormView
    Inherits System.Windows.Forms.Form

    '########################################################################################
    ' DataSet di terzo livello  Nome DataSet

#Region "A variazione dei dataset e riempimento dataset"

    '--------------------------------------------------------------
    '--------------------------------------------------------------
    Private Sub FillDatasetCartellini6Pulsanti(ByVal MaxAltezzaInTwip As Integer, ByVal MaxLarghezzaInTwip As Integer, ByVal MaxAltezzaInTwip2 As Integer, ByVal MaxAltezzaInTwip3 As Integer, ByVal MaxAltezzaInTwip4 As Integer, ByVal PritetixMetal As Boolean)
        ' Adds one Cartellino row for each non-empty text A to F of every panel row whose
        ' NumCartellini is 6. The five limit parameters are passed unchanged to
        ' RecuperMaxDimensioneFont and RecuperaNumeroEtichetta; this method does no arithmetic on
        ' them.
        Dim MyRowCartellini As Cartellini.CartellinoRow
        ' DummyReturn is set to 1 once per call and is not reset between labels. Within this
        ' method only the manual-size branch assigns it, and the PritetixMetal offset is added to
        ' whatever value it holds at that point.
        Dim DummyReturn As Integer = 1
        Dim MinSize As Integer = 1000
        Dim FittedSize As Integer = 0

        ' Ho inserito il parametro "X6Pulsanti" come sprintf perchè bisogna distinguere poi i cartellini DA 1 DA 3 e DA 6 pulsanti
        DatasetCartellini.Clear()

        ' Select takes a filter expression and returns matching DataRow objects, cast here to the
        ' typed row array. Both passes walk this same array, so they see the same rows in the same
        ' order. With no match, both loops do nothing and the label table stays empty.
        Dim MyRecordPulsantiera() As Pulsantiere.PulsantieraRow = CType(DatasetPulsantiere.Pulsantiera.Select("NumCartellini = 6"), Pulsantiere.PulsantieraRow())
        ' se è attivo il ridimensionamento vado a rimparare ogni elemento
        If CBAutoMinSizeText.Checked = True Then
            For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In MyRecordPulsantiera
                If MyRowPulsantiera.TextCartellinoA.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    ' MinSize ends as the smallest fitted size among all non-empty labels of this
                    ' panel type. For example, fits of 14, 11 and 16 give 11, and the shared font
                    ' becomes 11. With no non-empty label, MinSize stays at 1000 and the font is
                    ' left as it is.
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                ' Labels B to F repeat the test used for A; an empty text is skipped and can never
                ' lower MinSize.
                If MyRowPulsantiera.TextCartellinoB.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoB, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                If MyRowPulsantiera.TextCartellinoC.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoC, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                If MyRowPulsantiera.TextCartellinoD.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoD, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                If MyRowPulsantiera.TextCartellinoE.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoE, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                If MyRowPulsantiera.TextCartellinoF.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoF, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If
            Next
            ' devo aggiornare il font e tutto 
            If MinSize < 1000 Then
                ' The new font keeps the family and style and takes MinSize as its size in points,
                ' the unit this constructor uses. The Font constructor throws for a size that is
                ' not positive, and that exception leaves this method uncaught.
                fontDialog.Font = New Font(fontDialog.Font.FontFamily, MinSize, fontDialog.Font.Style)
                ' LoadFontParameters then pushes the reduced font into every label box and into
                ' FontType of every Pulsantiera row, so the panel data records the size actually
                ' used.
                LoadFontParameters()
            End If
        End If

        ' BeginLoadData suspends notifications, index upkeep and constraint checks while rows are
        ' added. EndLoadData turns them back on and throws if a constraint fails; the Catch below
        ' reports that failure.
        Try
            DatasetCartellini.Cartellino.BeginLoadData()
            For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In MyRecordPulsantiera
                If MyRowPulsantiera.TextCartellinoA.Length > 0 Then
                    ' NewRow builds a detached row with the table's columns; it joins the table
                    ' only at Rows.Add, after its fields are set.
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 6
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoA
                    ' With CBAutoSizeText checked, each label gets its own fitted size in ChSize
                    ' plus the font name, color name and style of fontDialog. Otherwise ChSize is
                    ' 0, the font columns are not set here, and DummyReturn takes the value
                    ' returned by RecuperaNumeroEtichetta.
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        ' Color.Name gives a known color name such as "Red", or the ARGB value in
                        ' hex for a color without a name. Style.ToString gives flag names such as
                        ' "Bold, Italic".
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0 'setto la variabile a zero
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    ' In this method the PritetixMetal offset depends on position: labels A, C and
                    ' E add 10, while B, D and F add 20. For example, if RecuperaNumeroEtichetta
                    ' returns 2 for both A and B, row A stores 12 and row B stores 22.
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If
                    ' The value is copied after the offset, so the stored DummyReturn includes it.
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoB.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 6
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoB
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoB, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoB, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 20
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoC.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 6
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoC
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoC, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoC, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoD.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 6
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoD
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoD, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoD, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 20
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoE.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 6
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoE
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoE, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoE, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoF.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 6
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoF
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoF, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoF, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 20
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If
            Next
            DatasetCartellini.Cartellino.EndLoadData()
            ' AcceptChanges marks every added row as Unchanged, so the table holds no pending
            ' additions once the fill ends.
            DatasetCartellini.Cartellino.AcceptChanges()
        Catch ex As Exception
            ' An exception in the fill pass shows its message and ends the method; rows added
            ' before the failure stay in the table.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Same two-pass fill as the six-label method, for panel rows whose NumCartellini is 3, using
    ''' only texts A to C. Here every label adds 10 when PritetixMetal is true, so the offset does
    ''' not depend on position. For example, RecuperaNumeroEtichetta returning 4 for label B stores
    ''' 14.
    ''' </summary>
    Private Sub FillDatasetCartellini3Pulsanti(ByVal MaxAltezzaInTwip As Integer, ByVal MaxLarghezzaInTwip As Integer, ByVal MaxAltezzaInTwip2 As Integer, ByVal MaxAltezzaInTwip3 As Integer, ByVal MaxAltezzaInTwip4 As Integer, ByVal PritetixMetal As Boolean)
        Dim MyRowCartellini As Cartellini.CartellinoRow
        Dim DummyReturn As Integer = 1
        Dim MinSize As Integer = 1000
        Dim FittedSize As Integer = 0

        DatasetCartellini.Clear()

        Dim MyRecordPulsantiera() As Pulsantiere.PulsantieraRow = CType(DatasetPulsantiere.Pulsantiera.Select("NumCartellini = 3"), Pulsantiere.PulsantieraRow())

        ' Only texts A to C are measured, so other text columns of these rows never affect the
        ' shared font.
        If CBAutoMinSizeText.Checked = True Then
            For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In MyRecordPulsantiera
                If MyRowPulsantiera.TextCartellinoA.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                If MyRowPulsantiera.TextCartellinoB.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoB, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If

                If MyRowPulsantiera.TextCartellinoC.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoC, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If
            Next
            ' Same sentinel test as in the six-label method: the font changes only if at least one
            ' of texts A to C was non-empty.
            If MinSize < 1000 Then
                fontDialog.Font = New Font(fontDialog.Font.FontFamily, MinSize, fontDialog.Font.Style)
                LoadFontParameters()
            End If
        End If

        Try
            DatasetCartellini.Cartellino.BeginLoadData()
            ' The fill pass mirrors the six-label one with three positions and a value of 3 in
            ' NumCartellini, so rows from this fill can be told apart by that column.
            For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In MyRecordPulsantiera
                If MyRowPulsantiera.TextCartellinoA.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 3
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoA
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoB.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 3
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoB
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoB, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoB, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If
                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If

                If MyRowPulsantiera.TextCartellinoC.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 3
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoC
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoC, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoC, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If

                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If
            Next
            DatasetCartellini.Cartellino.EndLoadData()
            DatasetCartellini.Cartellino.AcceptChanges()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Single-label variant: only TextCartellinoA of rows with NumCartellini = 1 is used. The
    ''' minimum pass takes the smallest fitted size of those texts, and each stored row gets +10
    ''' when PritetixMetal is true.
    ''' </summary>
    Private Sub FillDatasetCartellinoSingolo(ByVal MaxAltezzaInTwip As Integer, ByVal MaxLarghezzaInTwip As Integer, ByVal MaxAltezzaInTwip2 As Integer, ByVal MaxAltezzaInTwip3 As Integer, ByVal MaxAltezzaInTwip4 As Integer, ByVal PritetixMetal As Boolean)
        Dim MyRowCartellini As Cartellini.CartellinoRow
        Dim DummyReturn As Integer = 1
        Dim MinSize As Integer = 1000
        Dim FittedSize As Integer = 0

        DatasetCartellini.Clear()

        Dim MyRecordPulsantiera() As Pulsantiere.PulsantieraRow = CType(DatasetPulsantiere.Pulsantiera.Select("NumCartellini = 1"), Pulsantiere.PulsantieraRow())

        If CBAutoMinSizeText.Checked = True Then
            For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In MyRecordPulsantiera
                If MyRowPulsantiera.TextCartellinoA.Length > 0 Then
                    FittedSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    If MinSize > FittedSize Then MinSize = FittedSize
                End If
            Next
            ' For example, two rows whose A texts fit at 9 and 12 set the font to 9; if every A
            ' text is empty, the font is kept.
            If MinSize < 1000 Then
                fontDialog.Font = New Font(fontDialog.Font.FontFamily, MinSize, fontDialog.Font.Style)
                LoadFontParameters()
            End If
        End If

        Try
            DatasetCartellini.Cartellino.BeginLoadData()
            For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In MyRecordPulsantiera
                If MyRowPulsantiera.TextCartellinoA.Length > 0 Then
                    MyRowCartellini = CType(DatasetCartellini.Cartellino.NewRow, Cartellini.CartellinoRow)
                    MyRowCartellini.NumCartellini = 1
                    MyRowCartellini.TextCartellino = MyRowPulsantiera.TextCartellinoA
                    If CBAutoSizeText.Checked = True Then
                        MyRowCartellini.ChSize = RecuperMaxDimensioneFont(DummyReturn, MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                        MyRowCartellini.Color = fontDialog.Color.Name
                        MyRowCartellini.Font = fontDialog.Font.Name
                        MyRowCartellini.Style = fontDialog.Font.Style.ToString
                    Else
                        MyRowCartellini.ChSize = 0
                        DummyReturn = RecuperaNumeroEtichetta(MyRowPulsantiera.TextCartellinoA, fontDialog.Font, MaxAltezzaInTwip, MaxLarghezzaInTwip, MaxAltezzaInTwip2, MaxAltezzaInTwip3, MaxAltezzaInTwip4)
                    End If
                    If PritetixMetal = True Then
                        DummyReturn += 10
                    End If

                    MyRowCartellini.DummyReturn = DummyReturn
                    DatasetCartellini.Cartellino.Rows.Add(MyRowCartellini)
                End If
            Next
            DatasetCartellini.Cartellino.EndLoadData()
            DatasetCartellini.Cartellino.AcceptChanges()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

#End Region

#Region "Gestione caratteri"

    ''' <summary>
    ''' Opens the font dialog with color choices shown. Only OK applies the choice through
    ''' LoadFontParameters; on Cancel, LoadFontParameters is not called and the boxes and panel rows
    ''' keep their current font.
    ''' </summary>
    Private Sub btnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        fontDialog.ShowColor = True
        Try
            ' T = je teste her wenn false = abbrechen, true = OK
            If fontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                LoadFontParameters()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Copies fontDialog's font and color to all ten label boxes: six for the six-label panel,
    ''' three for the three-label panel and one for the single panel. It then updates the
    ''' description box and writes the font and color into every Pulsantiera row. The fill methods
    ''' call it after shrinking the font, and the font button calls it after OK.
    ''' </summary>
    Private Sub LoadFontParameters()
        TBCartellinoA6.Font = fontDialog.Font
        TBCartellinoA6.ForeColor = fontDialog.Color
        ' Only TBCartellinoA6 has WordWrap turned off here; the other boxes keep whatever setting
        ' they already have.
        TBCartellinoA6.WordWrap = False
        TBCartellinoB6.Font = fontDialog.Font
        TBCartellinoB6.ForeColor = fontDialog.Color
        TBCartellinoC6.Font = fontDialog.Font
        TBCartellinoC6.ForeColor = fontDialog.Color
        TBCartellinoD6.Font = fontDialog.Font
        TBCartellinoD6.ForeColor = fontDialog.Color
        TBCartellinoE6.Font = fontDialog.Font
        TBCartellinoE6.ForeColor = fontDialog.Color
        TBCartellinoF6.Font = fontDialog.Font
        TBCartellinoF6.ForeColor = fontDialog.Color
        TBCartellinoA3.Font = fontDialog.Font
        TBCartellinoA3.ForeColor = fontDialog.Color
        TBCartellinoB3.Font = fontDialog.Font
        TBCartellinoB3.ForeColor = fontDialog.Color
        TBCartellinoC3.Font = fontDialog.Font
        TBCartellinoC3.ForeColor = fontDialog.Color
        TBCartellinoA1.Font = fontDialog.Font
        TBCartellinoA1.ForeColor = fontDialog.Color

        ' Shows the name and size, for example "Arial - 12"; Size is a Single, so a fractional
        ' size prints with the current culture's decimal separator.
        tBFontDescr.Text = fontDialog.Font.Name + " - " + fontDialog.Font.Size.ToString

        ' Every Pulsantiera row gets the same values, whatever its NumCartellini. Font.ToString
        ' yields the bracketed form "[Font: Name=..., Size=..., ...]" and Color.ToString the form
        ' "Color [Red]", unlike the plain names stored in Cartellino rows.
        For Each MyRowPulsantiera As Pulsantiere.PulsantieraRow In DatasetPulsantiere.Pulsantiera.Rows
            MyRowPulsantiera.FontType = fontDialog.Font.ToString
            MyRowPulsantiera.FontColor = fontDialog.Color.ToString
        Next
        ' AcceptChanges leaves these edits marked Unchanged, so the FontType and FontColor updates
        ' do not show as pending changes of the table.
        DatasetPulsantiere.Pulsantiera.AcceptChanges()
    End Sub

    '----------------------------------------------------------------------------
    '---------------- ALLINEAMENTO CARATTERI ------------------------------------
    '----------------------------------------------------------------------------

    Private Sub RBtnLeftAlign_CheckedChanged(sender As Object, e As EventArgs) Handles RBtnLeftAlign.CheckedChanged
        ' All ten label boxes take the same alignment. The handler does not read
        ' RBtnLeftAlign.Checked, and CheckedChanged is raised both when the button is checked and
        ' when it is cleared.
        TBCartellinoA6.TextAlign = HorizontalAlignment.Left
        TBCartellinoA6.WordWrap = False
        TBCartellinoB6.TextAlign = HorizontalAlignment.Left
        TBCartellinoC6.TextAlign = HorizontalAlignment.Left
        TBCartellinoD6.TextAlign = HorizontalAlignment.Left
        TBCartellinoE6.TextAlign = HorizontalAlignment.Left
        TBCartellinoF6.TextAlign = HorizontalAlignment.Left
        TBCartellinoA3.TextAlign = HorizontalAlignment.Left
        TBCartellinoB3.TextAlign = HorizontalAlignment.Left
        TBCartellinoC3.TextAlign = HorizontalAlignment.Left
        TBCartellinoA1.TextAlign = HorizontalAlignment.Left
    End Sub

    ''' <summary>
    ''' Same as the left handler with centered text; as there, TBCartellinoA6 is the only box whose
    ''' WordWrap is also set.
    ''' </summary>
    Private Sub RBtnCenterAlign_CheckedChanged(sender As Object, e As EventArgs) Handles RBtnCenterAlign.CheckedChanged
        TBCartellinoA6.TextAlign = HorizontalAlignment.Center
        TBCartellinoA6.WordWrap = False
        TBCartellinoB6.TextAlign = HorizontalAlignment.Center
        TBCartellinoC6.TextAlign = HorizontalAlignment.Center
        TBCartellinoD6.TextAlign = HorizontalAlignment.Center
        TBCartellinoE6.TextAlign = HorizontalAlignment.Center
        TBCartellinoF6.TextAlign = HorizontalAlignment.Center
        TBCartellinoA3.TextAlign = HorizontalAlignment.Center
        TBCartellinoB3.TextAlign = HorizontalAlignment.Center
        TBCartellinoC3.TextAlign = HorizontalAlignment.Center
        TBCartellinoA1.TextAlign = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same as the left handler with right alignment, applied to the same ten boxes.
    ''' </summary>
    Private Sub RBtnRightAlign_CheckedChanged(sender As Object, e As EventArgs) Handles RBtnRightAlign.CheckedChanged
        TBCartellinoA6.TextAlign = HorizontalAlignment.Right
        TBCartellinoA6.WordWrap = False
        TBCartellinoB6.TextAlign = HorizontalAlignment.Right
        TBCartellinoC6.TextAlign = HorizontalAlignment.Right
        TBCartellinoD6.TextAlign = HorizontalAlignment.Right
        TBCartellinoE6.TextAlign = HorizontalAlignment.Right
        TBCartellinoF6.TextAlign = HorizontalAlignment.Right
        TBCartellinoA3.TextAlign = HorizontalAlignment.Right
        TBCartellinoB3.TextAlign = HorizontalAlignment.Right
        TBCartellinoC3.TextAlign = HorizontalAlignment.Right
        TBCartellinoA1.TextAlign = HorizontalAlignment.Right
    End Sub

#End Region


#Region "Gestione file"

    ''' <summary>
    ''' Saving goes ahead only when Pulsantiera has at least one row; with none, the click does
    ''' nothing and shows no message.
    ''' </summary>
    Private Sub btnSaveFile_Click(sender As Object, e As EventArgs) Handles btnSaveFile.Click
        If DatasetPulsantiere.Pulsantiera.Rows.Count > 0 Then
            Try
                With saveFileDialog
                    .Filter = "File XML (*.xml)|*.xml"
                    ' CurDir returns the process's current directory. RestoreDirectory puts that
                    ' directory back after the dialog closes, so browsing elsewhere does not
                    ' change it for later dialogs.
                    .InitialDirectory = CurDir()
                    .RestoreDirectory = True
                    .ShowHelp = False
                    .ValidateNames = True

                    ' The result of ShowDialog is not read here. Writing happens in
                    ' saveFileDialog_FileOk, which the dialog raises only when the user confirms a
                    ' valid file name.
                    .ShowDialog()
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
            Finally
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs while the save dialog closes with a confirmed name. AcceptChanges comes first, so every
    ''' table of DatasetPulsantiere is written in its current state with no pending row changes.
    ''' WriteXml with only a file name writes the data without the schema and replaces any existing
    ''' file.
    ''' </summary>
    Private Sub saveFileDialog_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles saveFileDialog.FileOk
        DatasetPulsantiere.AcceptChanges()
        Try
            ' qui salvo il mio dataset nel file xml
            DatasetPulsantiere.WriteXml(saveFileDialog.FileName)
            ' The title changes only after a successful write; Path.GetFileName drops the folder,
            ' so a file saved as panel.xml shows the product name followed by " - panel.xml".
            Me.Text = Application.ProductName + " - " + Path.GetFileName(saveFileDialog.FileName)
        Catch ex As Exception
            ' On failure the message is shown and the title keeps its earlier value; e.Cancel is
            ' not set, so the dialog still closes.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up openFileDialog to pick one existing file, with .xml offered first and any file
    ''' allowed through the second filter. The result of ShowDialog is not read in this method, so
    ''' this method does not load the chosen file.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            With openFileDialog
                .InitialDirectory = CurDir()
                .CheckFileExists = True
                .CheckPathExists = True
                ' DefaultExt adds ".xml" to a typed name that has no extension, since AddExtension
                ' keeps its default of True.
                .DefaultExt = "xml"
                .DereferenceLinks = True
                .Filter = "Text files (*.xml)|*.xml|All files|*.*"
                .Multiselect = False 'only a file
                .RestoreDirectory = True
                .ShowHelp = False
                .ShowReadOnly = False
                .ValidateNames = True

                ' ShowDialog blocks until the user closes the dialog; an exception from it is
                ' shown in the message box below.
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Finally
        End Try
    End Sub


#End Region

End Class
