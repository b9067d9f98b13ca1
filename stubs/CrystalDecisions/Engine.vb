' Stand-in for CrystalDecisions.CrystalReports.Engine of the Crystal Reports runtime, which no
' registry serves and which needs Windows. A report's layout is a small XML file (twips) embedded
' in the report's own assembly under its FullResourceName; the stand-in lays its repeating
' sections down the page once per data row and draws the pages.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Xml
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' Abstract here, so each report needs a subclass that supplies its layout; the library's
    ''' ReportDocument can be created directly and given a report file through Load, which this stub
    ''' does not have.
    ''' </summary>
    Public MustInherit Class ReportDocument
        Inherits Component

        Private definition As ReportDefinition
        Friend Table As DataTable

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                If definition Is Nothing Then definition = New ReportDefinition(OpenLayout().DocumentElement)
                Return definition
            End Get
        End Property

        Protected MustOverride Function OpenLayout() As XmlDocument

        Public Sub SetDataSource(ByVal dataSet As Object)
            ' Only a DataTable is accepted: a DataSet, which the library's SetDataSource takes,
            ' fails this cast.
            Table = CType(dataSet, DataTable)
        End Sub

        ''' <summary>Pages: for each data row, each repeating section whose filter takes it, down the page.</summary>
        Friend Function LayOut() As List(Of List(Of KeyValuePair(Of Integer, DataRow)))
            Dim def As ReportDefinition = ReportDefinition
            Dim pages As New List(Of List(Of KeyValuePair(Of Integer, DataRow)))
            pages.Add(New List(Of KeyValuePair(Of Integer, DataRow)))
            Dim y As Integer = def.Margin
            If Table Is Nothing Then Return pages
            For Each row As DataRow In Table.Rows
                For Each sec As Section In def.Sections
                    If sec.Repeats AndAlso Takes(sec.Filter, row) Then
                        If y + sec.Height > def.PageHeight - def.Margin AndAlso pages(pages.Count - 1).Count > 0 Then
                            pages.Add(New List(Of KeyValuePair(Of Integer, DataRow)))
                            y = def.Margin
                        End If
                        sec.Top(row) = y
                        pages(pages.Count - 1).Add(New KeyValuePair(Of Integer, DataRow)(def.Sections.IndexOf(sec), row))
                        y += sec.Height
                    End If
                Next
            Next
            Return pages
        End Function

        Private Function Takes(ByVal filter As String, ByVal row As DataRow) As Boolean
            Return String.IsNullOrEmpty(filter) OrElse Array.IndexOf(Table.Select(filter), row) >= 0
        End Function

        ''' <summary>Draws one page at the given scale in pixels per twip.</summary>
        Friend Function RenderPage(ByVal page As List(Of KeyValuePair(Of Integer, DataRow)), ByVal scale As Single) As Bitmap
            Dim def As ReportDefinition = ReportDefinition
            Dim bmp As New Bitmap(Math.Max(1, CInt(def.PageWidth * scale)), Math.Max(1, CInt(def.PageHeight * scale)))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.PageUnit = GraphicsUnit.Pixel
                g.ScaleTransform(scale, scale)
                g.TextRenderingHint = TextRenderingHint.AntiAlias
                For Each placed As KeyValuePair(Of Integer, DataRow) In page
                    Dim sec As Section = def.Sections(placed.Key)
                    Dim row As DataRow = placed.Value
                    For Each obj As ReportObject In sec.ReportObjects
                        Dim r As New Rectangle(def.Margin + obj.Left, sec.Top(row) + obj.Top, obj.Width, obj.Height)
                        If obj.ObjectFormat.EnableSuppress Then
                        ElseIf obj.Kind = ReportObjectKind.BoxObject Then
                            Using p As New Pen(Color.Black, 10)
                                g.DrawRectangle(p, r)
                            End Using
                        ElseIf Takes(CType(obj, FieldObject).Filter, row) Then
                            DrawField(g, CType(obj, FieldObject), row, r)
                        End If
                    Next
                Next
            End Using
            Return bmp
        End Function

        Private Shared Sub DrawField(ByVal g As Graphics, ByVal field As FieldObject, ByVal row As DataRow, ByVal r As Rectangle)
            Dim font As Font = field.Font
            Dim color As Color = field.Color
            ' A field with font columns takes its row's font where the row has a fitted size.
            If field.FontColumns IsNot Nothing AndAlso CInt(row(field.FontColumns(1))) > 0 Then
                font = New Font(CStr(row(field.FontColumns(0))), CInt(row(field.FontColumns(1))), CType([Enum].Parse(GetType(FontStyle), CStr(row(field.FontColumns(2)))), FontStyle))
                color = Color.FromName(CStr(row(field.FontColumns(3))))
            End If
            Using twipFont As New Font(font.FontFamily, font.SizeInPoints * 20, font.Style, GraphicsUnit.Pixel), brush As New SolidBrush(color), format As New StringFormat()
                format.Alignment = If(field.ObjectFormat.HorizontalAlignment = Alignment.RightAlign, StringAlignment.Far, If(field.ObjectFormat.HorizontalAlignment = Alignment.HorizontalCenterAlign, StringAlignment.Center, StringAlignment.Near))
                g.DrawString(row(field.Column).ToString(), twipFont, brush, r, format)
            End Using
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String

        Protected Overrides Function OpenLayout() As XmlDocument
            Dim doc As New XmlDocument()
            Using layout As IO.Stream = Me.GetType().Assembly.GetManifestResourceStream(FullResourceName)
                doc.Load(layout)
            End Using
            Return doc
        End Function
    End Class

    Public Class ReportDefinition
        Public ReadOnly Sections As New List(Of Section)
        Public ReadOnly ReportObjects As New ReportObjects
        Friend ReadOnly PageWidth, PageHeight, Margin As Integer

        Friend Sub New(ByVal layout As XmlElement)
            PageWidth = CInt(layout.GetAttribute("pageWidth"))
            PageHeight = CInt(layout.GetAttribute("pageHeight"))
            Margin = CInt("0" & layout.GetAttribute("margin"))
            For Each node As XmlElement In layout.SelectNodes("section")
                Dim sec As New Section(node)
                Sections.Add(sec)
                For Each obj As ReportObject In sec.ReportObjects
                    ReportObjects.Add(obj)
                Next
            Next
        End Sub
    End Class

    Public Class Section
        Public ReadOnly Name As String
        Public ReadOnly ReportObjects As New ReportObjects
        Friend ReadOnly Height As Integer
        Friend ReadOnly Repeats As Boolean
        Friend ReadOnly Filter As String
        Friend ReadOnly Top As New Dictionary(Of DataRow, Integer)

        Friend Sub New(ByVal layout As XmlElement)
            Name = layout.GetAttribute("name")
            Height = CInt("0" & layout.GetAttribute("height"))
            Repeats = layout.HasAttribute("repeat")
            Filter = layout.GetAttribute("repeat")
            For Each node As XmlElement In layout.ChildNodes.OfType(Of XmlElement)()
                ReportObjects.Add(If(node.Name = "box", CType(New BoxObject(node), ReportObject), New FieldObject(node)))
            Next
        End Sub
    End Class

    Public Class ReportObjects
        Inherits KeyedCollection(Of String, ReportObject)

        Protected Overrides Function GetKeyForItem(ByVal item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public MustInherit Class ReportObject
        Public ReadOnly Name As String
        Public Property Left() As Integer
        Public Property Top() As Integer
        Public Property Width() As Integer
        Public Property Height() As Integer
        Public ReadOnly ObjectFormat As New ObjectFormat

        Public MustOverride ReadOnly Property Kind() As ReportObjectKind

        Protected Sub New(ByVal layout As XmlElement)
            Name = layout.GetAttribute("name")
            Left = CInt(layout.GetAttribute("left"))
            Top = CInt(layout.GetAttribute("top"))
            Width = CInt(layout.GetAttribute("width"))
            Height = CInt(layout.GetAttribute("height"))
        End Sub
    End Class

    Public Class FieldObject
        Inherits ReportObject

        Private m_font As Font
        Public Property Color() As Color
        Friend ReadOnly Column As String
        Friend ReadOnly Filter As String
        ''' <summary>The columns of font name, size, style and colour, or Nothing.</summary>
        Friend ReadOnly FontColumns As String()

        Friend Sub New(ByVal layout As XmlElement)
            MyBase.New(layout)
            Column = layout.GetAttribute("column")
            Filter = layout.GetAttribute("filter")
            If layout.HasAttribute("fontColumns") Then FontColumns = layout.GetAttribute("fontColumns").Split(" "c)
            m_font = New Font(layout.GetAttribute("font"), CSng(layout.GetAttribute("size")))
            Color = Color.FromName(layout.GetAttribute("color"))
            ObjectFormat.HorizontalAlignment = CType([Enum].Parse(GetType(Alignment), layout.GetAttribute("align")), Alignment)
        End Sub

        Public ReadOnly Property Font() As Font
            Get
                Return m_font
            End Get
        End Property

        Public Overrides ReadOnly Property Kind() As ReportObjectKind
            Get
                Return ReportObjectKind.FieldObject
            End Get
        End Property

        Public Sub ApplyFont(ByVal font As Font)
            m_font = font
        End Sub
    End Class

    Public Class BoxObject
        Inherits ReportObject

        Friend Sub New(ByVal layout As XmlElement)
            MyBase.New(layout)
            ObjectFormat.EnableSuppress = layout.GetAttribute("suppress") = "true"
        End Sub

        Public Overrides ReadOnly Property Kind() As ReportObjectKind
            Get
                Return ReportObjectKind.BoxObject
            End Get
        End Property
    End Class

    Public Class ObjectFormat
        Public Property HorizontalAlignment() As Alignment
        Public Property EnableSuppress() As Boolean
    End Class

End Namespace
