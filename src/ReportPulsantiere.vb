' Wraps an embedded report layout as a typed Crystal Reports class and provides a cacheable
' component that creates it. ReportPulsantiere tells the engine which embedded resource holds the
' layout and exposes its sections by position. CachedReportPulsantiere implements ICachedReport:
' the engine asks it for a new report through CreateReport and reads its fixed cache settings.
' Every property setter in both classes ignores the value it is given, so these settings cannot be
' changed at run time.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class ReportPulsantiere
    Inherits ReportClass

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The engine resolves the layout from this name and from FullResourceName. Both return fixed
    ''' strings, so they must stay in step with the embedded .rpt if it is renamed or moved.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ReportPulsantiere.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' This is the namespace-qualified manifest name of the embedded report. If it does not
            ' match, the layout cannot be loaded.
            Return "Art1235.ReportPulsantiere.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            ' Each section property reads ReportDefinition.Sections by position, not by name, and
            ' the property names do not follow index order: Section10 is index 3 and Section8 is
            ' index 4. Reordering sections in the layout silently changes what each property
            ' returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section10() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section8() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
End Class

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReportPulsantiere
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Returning False means cached instances do not share database logon information.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do Nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout always comes from the library default, and the setter ignores assigned
            ' values.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A fresh report instance is built on every call. Copying this component's Site gives the
        ' report the same container context.
        Dim rpt As ReportDocument = New Art1235.ReportPulsantiere
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default cache Key is produced internaly by CrystalReports
        Return Nothing
    End Function

End Class
