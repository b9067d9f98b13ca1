' Windows Forms window whose partial class declares the form's controls, its report and data
' objects, and its construction and disposal. Option Strict Off lets the file use late binding and
' implicit narrowing conversions. On construction the base form is built first, then field
' initializers create the three dataset objects, then InitializeComponent runs, so the datasets
' already exist by then. Disposal releases the component container before the base form. The
' WithEvents fields and public datasets are state shared with the rest of the partial class.
Option Strict Off

Imports System.Math
Imports System.Data
Imports System.Data.SqlClient

Imports System.Resources
Imports System.Globalization

Imports Microsoft.Win32
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

Partial Public Class FormView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Win32 GetScrollPos returns the current scroll box position of the scroll bar that nBar
    ''' selects, for the window whose handle is passed.
    ''' </summary>
    Declare Function GetScrollPos Lib "user32.dll" _
      (ByVal hWnd As IntPtr, _
        ByVal nBar As Integer) As Integer


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Visual Basic runs field initializers right after MyBase.New, so calling InitializeComponent
    ''' after it sees fully created datasets.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True only for an explicit Dispose call, not finalization. components can be
    ''' Nothing, hence the check. The base Dispose runs in both cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers, and assigning a new object to such a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents tabPage6Btn As System.Windows.Forms.TabPage
    Friend WithEvents tBShowCurrRec As System.Windows.Forms.TextBox
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents fontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents dataViewCartellini As System.Data.DataView
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents saveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveFile As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents treeViewPulsantiere As System.Windows.Forms.TreeView
    Friend WithEvents reportPulsantiere As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents tabPage3Btn As System.Windows.Forms.TabPage
    Friend WithEvents tabPage1Btn As System.Windows.Forms.TabPage
    Friend WithEvents btnSaveInsert6 As System.Windows.Forms.Button
    Friend WithEvents btnSaveInsert3 As System.Windows.Forms.Button
    Friend WithEvents btnSaveInsert1 As System.Windows.Forms.Button
    Friend WithEvents tBFontDescr As System.Windows.Forms.TextBox
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents RBtnLeftAlign As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnCenterAlign As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnRightAlign As System.Windows.Forms.RadioButton
    Friend WithEvents TBCartellinoB6 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoC6 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoD6 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoE6 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoF6 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoA3 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoB3 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoC3 As System.Windows.Forms.TextBox
    Friend WithEvents TBCartellinoA1 As System.Windows.Forms.TextBox
    Friend WithEvents tabControl As System.Windows.Forms.TabControl
    Friend WithEvents ImageListTreeBtn As System.Windows.Forms.ImageList
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents GBTreeNav As System.Windows.Forms.GroupBox
    Friend WithEvents BtnNewFile As System.Windows.Forms.Button
    Friend WithEvents BtnClearCurrent As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GBHorAlignement As System.Windows.Forms.GroupBox
    Friend WithEvents BtnModify As System.Windows.Forms.Button
    Friend WithEvents GBPrintPreview As System.Windows.Forms.GroupBox

#End Region

    ' Principali Dataset
    Public DatasetPulsantiere As New Pulsantiere ' Dataset contente le pulsantiere e i relativi cartellini 
    ''' <summary>
    ''' Each form instance creates its own datasets. As Public fields, other code can read them or
    ''' replace them with other objects.
    ''' </summary>
    Public DatasetCartellini As New Cartellini
    Public DatasetNomiRubrica As New DSTypedNames

    ' Definizione ResourceManager e CultureInfo
    Dim FormResourceManager As ResourceManager
    ''' <summary>
    ''' A class-level Dim is Private. Neither field has an initializer, so both stay Nothing until
    ''' assigned.
    ''' </summary>
    Dim FormCultureInfo As CultureInfo
End Class
