<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportPreview
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportPreview))
        Me.BtnAumentaDim = New System.Windows.Forms.Button()
        Me.BtnDiminuisciDim = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnStampa = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFirstPreview = New System.Windows.Forms.Button()
        Me.BtnPrevPreview = New System.Windows.Forms.Button()
        Me.BtnNextPreview = New System.Windows.Forms.Button()
        Me.BtnLastPreview = New System.Windows.Forms.Button()
        Me.tBCurrPageNum = New System.Windows.Forms.TextBox()
        Me.CbZoomPreview = New System.Windows.Forms.ComboBox()
        Me.BtnZoomPaginaInt = New System.Windows.Forms.Button()
        Me.BtnZoomLargPagina = New System.Windows.Forms.Button()
        Me.ZoomPictureBox = New System.Windows.Forms.PictureBox()
        Me.BtnExportPreview = New System.Windows.Forms.Button()
        Me.CBPrintLblBorder = New System.Windows.Forms.CheckBox()
        Me.ImageListBorder = New System.Windows.Forms.ImageList(Me.components)
        Me.CrystalReportViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        CType(Me.ZoomPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAumentaDim
        '
        resources.ApplyResources(Me.BtnAumentaDim, "BtnAumentaDim")
        Me.BtnAumentaDim.Name = "BtnAumentaDim"
        '
        'BtnDiminuisciDim
        '
        resources.ApplyResources(Me.BtnDiminuisciDim, "BtnDiminuisciDim")
        Me.BtnDiminuisciDim.Name = "BtnDiminuisciDim"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'BtnStampa
        '
        resources.ApplyResources(Me.BtnStampa, "BtnStampa")
        Me.BtnStampa.Name = "BtnStampa"
        '
        'BtnFirstPreview
        '
        resources.ApplyResources(Me.BtnFirstPreview, "BtnFirstPreview")
        Me.BtnFirstPreview.Name = "BtnFirstPreview"
        '
        'BtnPrevPreview
        '
        resources.ApplyResources(Me.BtnPrevPreview, "BtnPrevPreview")
        Me.BtnPrevPreview.Name = "BtnPrevPreview"
        '
        'BtnNextPreview
        '
        resources.ApplyResources(Me.BtnNextPreview, "BtnNextPreview")
        Me.BtnNextPreview.Name = "BtnNextPreview"
        '
        'BtnLastPreview
        '
        resources.ApplyResources(Me.BtnLastPreview, "BtnLastPreview")
        Me.BtnLastPreview.Name = "BtnLastPreview"
        '
        'tBCurrPageNum
        '
        resources.ApplyResources(Me.tBCurrPageNum, "tBCurrPageNum")
        Me.tBCurrPageNum.Name = "tBCurrPageNum"
        Me.tBCurrPageNum.ReadOnly = True
        '
        'CbZoomPreview
        '
        Me.CbZoomPreview.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CbZoomPreview, "CbZoomPreview")
        Me.CbZoomPreview.Items.AddRange(New Object() {resources.GetString("CbZoomPreview.Items"), resources.GetString("CbZoomPreview.Items1"), resources.GetString("CbZoomPreview.Items2"), resources.GetString("CbZoomPreview.Items3"), resources.GetString("CbZoomPreview.Items4"), resources.GetString("CbZoomPreview.Items5"), resources.GetString("CbZoomPreview.Items6"), resources.GetString("CbZoomPreview.Items7")})
        Me.CbZoomPreview.Name = "CbZoomPreview"
        '
        'BtnZoomPaginaInt
        '
        resources.ApplyResources(Me.BtnZoomPaginaInt, "BtnZoomPaginaInt")
        Me.BtnZoomPaginaInt.Name = "BtnZoomPaginaInt"
        '
        'BtnZoomLargPagina
        '
        resources.ApplyResources(Me.BtnZoomLargPagina, "BtnZoomLargPagina")
        Me.BtnZoomLargPagina.Name = "BtnZoomLargPagina"
        '
        'ZoomPictureBox
        '
        resources.ApplyResources(Me.ZoomPictureBox, "ZoomPictureBox")
        Me.ZoomPictureBox.Name = "ZoomPictureBox"
        Me.ZoomPictureBox.TabStop = False
        '
        'BtnExportPreview
        '
        resources.ApplyResources(Me.BtnExportPreview, "BtnExportPreview")
        Me.BtnExportPreview.Name = "BtnExportPreview"
        '
        'CBPrintLblBorder
        '
        resources.ApplyResources(Me.CBPrintLblBorder, "CBPrintLblBorder")
        Me.CBPrintLblBorder.ImageList = Me.ImageListBorder
        Me.CBPrintLblBorder.Name = "CBPrintLblBorder"
        '
        'ImageListBorder
        '
        Me.ImageListBorder.ImageStream = CType(resources.GetObject("ImageListBorder.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListBorder.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListBorder.Images.SetKeyName(0, "")
        Me.ImageListBorder.Images.SetKeyName(1, "")
        '
        'CrystalReportViewer
        '
        Me.CrystalReportViewer.ActiveViewIndex = -1
        resources.ApplyResources(Me.CrystalReportViewer, "CrystalReportViewer")
        Me.CrystalReportViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer.DisplayStatusBar = False
        Me.CrystalReportViewer.EnableToolTips = False
        Me.CrystalReportViewer.Name = "CrystalReportViewer"
        '
        'ReportPreview
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.CrystalReportViewer)
        Me.Controls.Add(Me.CBPrintLblBorder)
        Me.Controls.Add(Me.BtnExportPreview)
        Me.Controls.Add(Me.ZoomPictureBox)
        Me.Controls.Add(Me.BtnZoomPaginaInt)
        Me.Controls.Add(Me.BtnZoomLargPagina)
        Me.Controls.Add(Me.CbZoomPreview)
        Me.Controls.Add(Me.tBCurrPageNum)
        Me.Controls.Add(Me.BtnLastPreview)
        Me.Controls.Add(Me.BtnNextPreview)
        Me.Controls.Add(Me.BtnPrevPreview)
        Me.Controls.Add(Me.BtnFirstPreview)
        Me.Controls.Add(Me.BtnStampa)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnDiminuisciDim)
        Me.Controls.Add(Me.BtnAumentaDim)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "ReportPreview"
        CType(Me.ZoomPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnAumentaDim As System.Windows.Forms.Button
    Friend WithEvents BtnDiminuisciDim As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnStampa As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnFirstPreview As System.Windows.Forms.Button
    Friend WithEvents BtnPrevPreview As System.Windows.Forms.Button
    Friend WithEvents BtnLastPreview As System.Windows.Forms.Button
    Friend WithEvents BtnNextPreview As System.Windows.Forms.Button
    Friend WithEvents tBCurrPageNum As System.Windows.Forms.TextBox
    Friend WithEvents CbZoomPreview As System.Windows.Forms.ComboBox
    Friend WithEvents BtnZoomPaginaInt As System.Windows.Forms.Button
    Friend WithEvents BtnZoomLargPagina As System.Windows.Forms.Button
    Friend WithEvents ZoomPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents BtnExportPreview As System.Windows.Forms.Button
    Friend WithEvents CBPrintLblBorder As System.Windows.Forms.CheckBox
    Friend WithEvents CrystalReportViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents ImageListBorder As System.Windows.Forms.ImageList
End Class
