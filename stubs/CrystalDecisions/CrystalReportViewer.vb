' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer of the Crystal Reports runtime,
' which no registry serves and which needs Windows: shows one page of its report source at a
' zoom, moves between pages, prints them to the default printer and exports them as PNG images.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly pagePanel As New Panel()
        Private ReadOnly pageImage As New PictureBox()
        Private m_reportSource As Object
        Private pages As List(Of List(Of KeyValuePair(Of Integer, DataRow)))
        Private currentPage As Integer = 1
        Private zoomValue As Integer = 1

        ''' <summary>
        ''' These three are only stored and nothing here reads them, so no status bar or tool tips
        ''' come and go by the last two as they do in the library's viewer.
        ''' </summary>
        Public Property ActiveViewIndex() As Integer
        Public Property DisplayStatusBar() As Boolean
        Public Property EnableToolTips() As Boolean

        Public Sub New()
            pagePanel.Dock = DockStyle.Fill
            pagePanel.AutoScroll = True
            pagePanel.BackColor = SystemColors.ControlDark
            pageImage.Location = New Point(10, 10)
            pageImage.SizeMode = PictureBoxSizeMode.AutoSize
            pagePanel.Controls.Add(pageImage)
            Controls.Add(pagePanel)
        End Sub

        ''' <summary>
        ''' Only a ReportDocument can be shown here, because Report casts the source to one; the
        ''' library's viewer also accepts the path of a report file.
        ''' </summary>
        Public Property ReportSource() As Object
            Get
                Return m_reportSource
            End Get
            Set(ByVal value As Object)
                m_reportSource = value
                pages = Nothing
            End Set
        End Property

        Private ReadOnly Property Report() As ReportDocument
            Get
                Return CType(m_reportSource, ReportDocument)
            End Get
        End Property

        Private ReadOnly Property PageCount() As Integer
            Get
                If pages Is Nothing Then pages = Report.LayOut()
                Return pages.Count
            End Get
        End Property

        Public Function GetCurrentPageNumber() As Integer
            Return currentPage
        End Function

        Public Sub ShowNthPage(ByVal pageNumber As Integer)
            currentPage = Math.Max(1, Math.Min(pageNumber, PageCount))
            DrawPage()
        End Sub

        Public Sub ShowFirstPage()
            ShowNthPage(1)
        End Sub

        Public Sub ShowLastPage()
            ShowNthPage(PageCount)
        End Sub

        Public Sub ShowNextPage()
            ShowNthPage(currentPage + 1)
        End Sub

        Public Sub ShowPreviousPage()
            ShowNthPage(currentPage - 1)
        End Sub

        ''' <summary>1 fits the page width, 2 the whole page; any other value is a percentage.</summary>
        Public Sub Zoom(ByVal zoomLevel As Integer)
            zoomValue = zoomLevel
            DrawPage()
        End Sub

        ''' <summary>Lays the report out again from its definition and data as they are now.</summary>
        Public Sub RefreshReport()
            pages = Nothing
            ShowNthPage(currentPage)
        End Sub

        Private Sub DrawPage()
            Dim def As ReportDefinition = Report.ReportDefinition
            Dim widthScale As Single = CSng(pagePanel.ClientSize.Width - 40) / def.PageWidth
            Dim scale As Single = CSng(zoomValue * 96 / 144000)
            If zoomValue = 1 Then scale = widthScale
            If zoomValue = 2 Then scale = Math.Min(widthScale, CSng(pagePanel.ClientSize.Height - 20) / def.PageHeight)
            Dim old As Image = pageImage.Image
            pageImage.Image = Report.RenderPage(pages(Math.Min(currentPage, PageCount) - 1), Math.Max(scale, 0.001F))
            If old IsNot Nothing Then old.Dispose()
        End Sub

        Public Sub PrintReport()
            Dim def As ReportDefinition = Report.ReportDefinition
            Dim index As Integer = 0
            Using document As New PrintDocument()
                document.DefaultPageSettings.PaperSize = New PaperSize("Report", CInt(def.PageWidth / 14.4), CInt(def.PageHeight / 14.4))
                document.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
                AddHandler document.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                                   Using page As Bitmap = Report.RenderPage(pages(index), 300 / 1440.0F)
                                                       e.Graphics.DrawImage(page, 0, 0, CSng(def.PageWidth / 14.4), CSng(def.PageHeight / 14.4))
                                                   End Using
                                                   index += 1
                                                   e.HasMorePages = index < PageCount
                                               End Sub
                Try
                    document.Print()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        End Sub

        ''' <summary>Asks for a file name and writes each page as name.png, name-2.png, ...</summary>
        Public Sub ExportReport()
            ' Only PNG images come out, one per page; the library's viewer offers its own export
            ' dialog and report formats instead.
            Using dialog As New SaveFileDialog()
                dialog.Filter = "PNG (*.png)|*.png"
                If dialog.ShowDialog() <> DialogResult.OK Then Return
                Dim baseName As String = IO.Path.Combine(IO.Path.GetDirectoryName(dialog.FileName), IO.Path.GetFileNameWithoutExtension(dialog.FileName))
                For i As Integer = 1 To PageCount
                    Using page As Bitmap = Report.RenderPage(pages(i - 1), 200 / 1440.0F)
                        page.Save(baseName & If(i = 1, "", "-" & i) & ".png", ImageFormat.Png)
                    End Using
                Next
            End Using
        End Sub

    End Class

End Namespace
