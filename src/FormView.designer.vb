Partial Class FormView
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormView))
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.tabPage6Btn = New System.Windows.Forms.TabPage()
        Me.tabPage3Btn = New System.Windows.Forms.TabPage()
        Me.tabPage1Btn = New System.Windows.Forms.TabPage()
        Me.TBCartellinoA6 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoB6 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoC6 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoD6 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoE6 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoF6 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoA3 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoB3 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoC3 = New System.Windows.Forms.TextBox()
        Me.TBCartellinoA1 = New System.Windows.Forms.TextBox()
        Me.btnSaveInsert6 = New System.Windows.Forms.Button()
        Me.btnSaveInsert3 = New System.Windows.Forms.Button()
        Me.btnSaveInsert1 = New System.Windows.Forms.Button()
        Me.GBTreeNav = New System.Windows.Forms.GroupBox()
        Me.treeViewPulsantiere = New System.Windows.Forms.TreeView()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.tBShowCurrRec = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnModify = New System.Windows.Forms.Button()
        Me.BtnClearCurrent = New System.Windows.Forms.Button()
        Me.BtnNewFile = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnSaveFile = New System.Windows.Forms.Button()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.tBFontDescr = New System.Windows.Forms.TextBox()
        Me.GBHorAlignement = New System.Windows.Forms.GroupBox()
        Me.RBtnLeftAlign = New System.Windows.Forms.RadioButton()
        Me.RBtnCenterAlign = New System.Windows.Forms.RadioButton()
        Me.RBtnRightAlign = New System.Windows.Forms.RadioButton()
        Me.GBTipoCarta = New System.Windows.Forms.GroupBox()
        Me.RBCartaLibera = New System.Windows.Forms.RadioButton()
        Me.RBCarta6Pulsanti = New System.Windows.Forms.RadioButton()
        Me.RBCarta3Pulsanti = New System.Windows.Forms.RadioButton()
        Me.RBCartaModuloSingolo = New System.Windows.Forms.RadioButton()
        Me.RBDymo24_6Pulsanti = New System.Windows.Forms.RadioButton()
        Me.RBDymo24_3Pulsanti = New System.Windows.Forms.RadioButton()
        Me.RBDymo12_6Pulsanti = New System.Windows.Forms.RadioButton()
        Me.RBDymo12_3Pulsanti = New System.Windows.Forms.RadioButton()
        Me.CBAutoSizeText = New System.Windows.Forms.CheckBox()
        Me.CBAutoMinSizeText = New System.Windows.Forms.CheckBox()
        Me.GbIkallType = New System.Windows.Forms.GroupBox()
        Me.RbPritetixStandard = New System.Windows.Forms.RadioButton()
        Me.RbPritetixMetal = New System.Windows.Forms.RadioButton()
        Me.GBPrintPreview = New System.Windows.Forms.GroupBox()
        Me.btnPrintPreview = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.fontDialog = New System.Windows.Forms.FontDialog()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.saveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListTreeBtn = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItemLang = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangAuto = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangIT = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangEN = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangFR = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangDE = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangNL = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangPT = New System.Windows.Forms.MenuItem()
        Me.MenuItemLangES = New System.Windows.Forms.MenuItem()
        Me.MenuItemInfo = New System.Windows.Forms.MenuItem()
        Me.MenuItemAbout = New System.Windows.Forms.MenuItem()
        Me.tabControl.SuspendLayout()
        Me.tabPage6Btn.SuspendLayout()
        Me.tabPage3Btn.SuspendLayout()
        Me.tabPage1Btn.SuspendLayout()
        Me.GBTreeNav.SuspendLayout()
        Me.GBHorAlignement.SuspendLayout()
        Me.GBTipoCarta.SuspendLayout()
        Me.GbIkallType.SuspendLayout()
        Me.GBPrintPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.tabPage6Btn)
        Me.tabControl.Controls.Add(Me.tabPage3Btn)
        Me.tabControl.Controls.Add(Me.tabPage1Btn)
        Me.tabControl.Location = New System.Drawing.Point(12, 12)
        Me.tabControl.Size = New System.Drawing.Size(430, 300)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        '
        'tabPage6Btn
        '
        Me.tabPage6Btn.Controls.Add(Me.TBCartellinoA6)
        Me.tabPage6Btn.Controls.Add(Me.TBCartellinoB6)
        Me.tabPage6Btn.Controls.Add(Me.TBCartellinoC6)
        Me.tabPage6Btn.Controls.Add(Me.TBCartellinoD6)
        Me.tabPage6Btn.Controls.Add(Me.TBCartellinoE6)
        Me.tabPage6Btn.Controls.Add(Me.TBCartellinoF6)
        Me.tabPage6Btn.Controls.Add(Me.btnSaveInsert6)
        Me.tabPage6Btn.Name = "tabPage6Btn"
        Me.tabPage6Btn.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage6Btn.UseVisualStyleBackColor = True
        '
        'TBCartellinoA6
        '
        Me.TBCartellinoA6.Multiline = True
        Me.TBCartellinoA6.AcceptsReturn = True
        Me.TBCartellinoA6.Location = New System.Drawing.Point(10, 10)
        Me.TBCartellinoA6.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoA6.Name = "TBCartellinoA6"
        '
        'TBCartellinoB6
        '
        Me.TBCartellinoB6.Multiline = True
        Me.TBCartellinoB6.AcceptsReturn = True
        Me.TBCartellinoB6.Location = New System.Drawing.Point(215, 10)
        Me.TBCartellinoB6.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoB6.Name = "TBCartellinoB6"
        '
        'TBCartellinoC6
        '
        Me.TBCartellinoC6.Multiline = True
        Me.TBCartellinoC6.AcceptsReturn = True
        Me.TBCartellinoC6.Location = New System.Drawing.Point(10, 82)
        Me.TBCartellinoC6.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoC6.Name = "TBCartellinoC6"
        '
        'TBCartellinoD6
        '
        Me.TBCartellinoD6.Multiline = True
        Me.TBCartellinoD6.AcceptsReturn = True
        Me.TBCartellinoD6.Location = New System.Drawing.Point(215, 82)
        Me.TBCartellinoD6.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoD6.Name = "TBCartellinoD6"
        '
        'TBCartellinoE6
        '
        Me.TBCartellinoE6.Multiline = True
        Me.TBCartellinoE6.AcceptsReturn = True
        Me.TBCartellinoE6.Location = New System.Drawing.Point(10, 154)
        Me.TBCartellinoE6.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoE6.Name = "TBCartellinoE6"
        '
        'TBCartellinoF6
        '
        Me.TBCartellinoF6.Multiline = True
        Me.TBCartellinoF6.AcceptsReturn = True
        Me.TBCartellinoF6.Location = New System.Drawing.Point(215, 154)
        Me.TBCartellinoF6.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoF6.Name = "TBCartellinoF6"
        '
        'btnSaveInsert6
        '
        Me.btnSaveInsert6.Location = New System.Drawing.Point(10, 232)
        Me.btnSaveInsert6.Size = New System.Drawing.Size(90, 28)
        Me.btnSaveInsert6.Name = "btnSaveInsert6"
        Me.btnSaveInsert6.Text = "Save"
        '
        'tabPage3Btn
        '
        Me.tabPage3Btn.Controls.Add(Me.TBCartellinoA3)
        Me.tabPage3Btn.Controls.Add(Me.TBCartellinoB3)
        Me.tabPage3Btn.Controls.Add(Me.TBCartellinoC3)
        Me.tabPage3Btn.Controls.Add(Me.btnSaveInsert3)
        Me.tabPage3Btn.Name = "tabPage3Btn"
        Me.tabPage3Btn.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage3Btn.UseVisualStyleBackColor = True
        '
        'TBCartellinoA3
        '
        Me.TBCartellinoA3.Multiline = True
        Me.TBCartellinoA3.AcceptsReturn = True
        Me.TBCartellinoA3.Location = New System.Drawing.Point(10, 10)
        Me.TBCartellinoA3.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoA3.Name = "TBCartellinoA3"
        '
        'TBCartellinoB3
        '
        Me.TBCartellinoB3.Multiline = True
        Me.TBCartellinoB3.AcceptsReturn = True
        Me.TBCartellinoB3.Location = New System.Drawing.Point(10, 82)
        Me.TBCartellinoB3.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoB3.Name = "TBCartellinoB3"
        '
        'TBCartellinoC3
        '
        Me.TBCartellinoC3.Multiline = True
        Me.TBCartellinoC3.AcceptsReturn = True
        Me.TBCartellinoC3.Location = New System.Drawing.Point(10, 154)
        Me.TBCartellinoC3.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoC3.Name = "TBCartellinoC3"
        '
        'btnSaveInsert3
        '
        Me.btnSaveInsert3.Location = New System.Drawing.Point(10, 232)
        Me.btnSaveInsert3.Size = New System.Drawing.Size(90, 28)
        Me.btnSaveInsert3.Name = "btnSaveInsert3"
        Me.btnSaveInsert3.Text = "Save"
        '
        'tabPage1Btn
        '
        Me.tabPage1Btn.Controls.Add(Me.TBCartellinoA1)
        Me.tabPage1Btn.Controls.Add(Me.btnSaveInsert1)
        Me.tabPage1Btn.Name = "tabPage1Btn"
        Me.tabPage1Btn.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage1Btn.UseVisualStyleBackColor = True
        '
        'TBCartellinoA1
        '
        Me.TBCartellinoA1.Multiline = True
        Me.TBCartellinoA1.AcceptsReturn = True
        Me.TBCartellinoA1.Location = New System.Drawing.Point(10, 10)
        Me.TBCartellinoA1.Size = New System.Drawing.Size(195, 64)
        Me.TBCartellinoA1.Name = "TBCartellinoA1"
        '
        'btnSaveInsert1
        '
        Me.btnSaveInsert1.Location = New System.Drawing.Point(10, 232)
        Me.btnSaveInsert1.Size = New System.Drawing.Size(90, 28)
        Me.btnSaveInsert1.Name = "btnSaveInsert1"
        Me.btnSaveInsert1.Text = "Save"
        '
        'GBTreeNav
        '
        Me.GBTreeNav.Controls.Add(Me.treeViewPulsantiere)
        Me.GBTreeNav.Controls.Add(Me.btnFirst)
        Me.GBTreeNav.Controls.Add(Me.btnPrev)
        Me.GBTreeNav.Controls.Add(Me.tBShowCurrRec)
        Me.GBTreeNav.Controls.Add(Me.btnNext)
        Me.GBTreeNav.Controls.Add(Me.btnLast)
        Me.GBTreeNav.Controls.Add(Me.BtnNew)
        Me.GBTreeNav.Controls.Add(Me.BtnModify)
        Me.GBTreeNav.Controls.Add(Me.BtnClearCurrent)
        Me.GBTreeNav.Location = New System.Drawing.Point(452, 12)
        Me.GBTreeNav.Size = New System.Drawing.Size(310, 300)
        Me.GBTreeNav.Name = "GBTreeNav"
        Me.GBTreeNav.TabStop = False
        Me.GBTreeNav.Text = "Panels"
        '
        'treeViewPulsantiere
        '
        Me.treeViewPulsantiere.ImageList = Me.ImageListTreeBtn
        Me.treeViewPulsantiere.HideSelection = False
        Me.treeViewPulsantiere.Location = New System.Drawing.Point(10, 20)
        Me.treeViewPulsantiere.Size = New System.Drawing.Size(290, 200)
        Me.treeViewPulsantiere.Name = "treeViewPulsantiere"
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(10, 228)
        Me.btnFirst.Size = New System.Drawing.Size(40, 26)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Text = "|<"
        '
        'btnPrev
        '
        Me.btnPrev.Location = New System.Drawing.Point(55, 228)
        Me.btnPrev.Size = New System.Drawing.Size(40, 26)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Text = "<"
        '
        'tBShowCurrRec
        '
        Me.tBShowCurrRec.ReadOnly = True
        Me.tBShowCurrRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tBShowCurrRec.Location = New System.Drawing.Point(100, 230)
        Me.tBShowCurrRec.Size = New System.Drawing.Size(110, 20)
        Me.tBShowCurrRec.Name = "tBShowCurrRec"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(215, 228)
        Me.btnNext.Size = New System.Drawing.Size(40, 26)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Text = ">"
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(260, 228)
        Me.btnLast.Size = New System.Drawing.Size(40, 26)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Text = ">|"
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(10, 262)
        Me.BtnNew.Size = New System.Drawing.Size(90, 28)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Text = "New"
        '
        'BtnModify
        '
        Me.BtnModify.Location = New System.Drawing.Point(110, 262)
        Me.BtnModify.Size = New System.Drawing.Size(90, 28)
        Me.BtnModify.Name = "BtnModify"
        Me.BtnModify.Text = "Modify"
        '
        'BtnClearCurrent
        '
        Me.BtnClearCurrent.Location = New System.Drawing.Point(210, 262)
        Me.BtnClearCurrent.Size = New System.Drawing.Size(90, 28)
        Me.BtnClearCurrent.Name = "BtnClearCurrent"
        Me.BtnClearCurrent.Text = "Delete"
        '
        'BtnNewFile
        '
        Me.BtnNewFile.Location = New System.Drawing.Point(12, 320)
        Me.BtnNewFile.Size = New System.Drawing.Size(80, 28)
        Me.BtnNewFile.Name = "BtnNewFile"
        Me.BtnNewFile.Text = "New file"
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(97, 320)
        Me.btnOpen.Size = New System.Drawing.Size(80, 28)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Text = "Open"
        '
        'btnSaveFile
        '
        Me.btnSaveFile.Location = New System.Drawing.Point(182, 320)
        Me.btnSaveFile.Size = New System.Drawing.Size(80, 28)
        Me.btnSaveFile.Name = "btnSaveFile"
        Me.btnSaveFile.Text = "Save"
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(282, 320)
        Me.btnFont.Size = New System.Drawing.Size(80, 28)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Text = "Font"
        '
        'tBFontDescr
        '
        Me.tBFontDescr.ReadOnly = True
        Me.tBFontDescr.Location = New System.Drawing.Point(367, 324)
        Me.tBFontDescr.Size = New System.Drawing.Size(395, 20)
        Me.tBFontDescr.Name = "tBFontDescr"
        '
        'GBHorAlignement
        '
        Me.GBHorAlignement.Controls.Add(Me.RBtnLeftAlign)
        Me.GBHorAlignement.Controls.Add(Me.RBtnCenterAlign)
        Me.GBHorAlignement.Controls.Add(Me.RBtnRightAlign)
        Me.GBHorAlignement.Location = New System.Drawing.Point(12, 358)
        Me.GBHorAlignement.Size = New System.Drawing.Size(200, 50)
        Me.GBHorAlignement.Name = "GBHorAlignement"
        Me.GBHorAlignement.TabStop = False
        Me.GBHorAlignement.Text = "Alignment"
        '
        'RBtnLeftAlign
        '
        Me.RBtnLeftAlign.Location = New System.Drawing.Point(10, 20)
        Me.RBtnLeftAlign.Size = New System.Drawing.Size(55, 22)
        Me.RBtnLeftAlign.Name = "RBtnLeftAlign"
        Me.RBtnLeftAlign.Text = "Left"
        '
        'RBtnCenterAlign
        '
        Me.RBtnCenterAlign.Checked = True
        Me.RBtnCenterAlign.Location = New System.Drawing.Point(68, 20)
        Me.RBtnCenterAlign.Size = New System.Drawing.Size(65, 22)
        Me.RBtnCenterAlign.Name = "RBtnCenterAlign"
        Me.RBtnCenterAlign.Text = "Centre"
        '
        'RBtnRightAlign
        '
        Me.RBtnRightAlign.Location = New System.Drawing.Point(136, 20)
        Me.RBtnRightAlign.Size = New System.Drawing.Size(58, 22)
        Me.RBtnRightAlign.Name = "RBtnRightAlign"
        Me.RBtnRightAlign.Text = "Right"
        '
        'GBTipoCarta
        '
        Me.GBTipoCarta.Controls.Add(Me.RBCartaLibera)
        Me.GBTipoCarta.Controls.Add(Me.RBCarta6Pulsanti)
        Me.GBTipoCarta.Controls.Add(Me.RBCarta3Pulsanti)
        Me.GBTipoCarta.Controls.Add(Me.RBCartaModuloSingolo)
        Me.GBTipoCarta.Controls.Add(Me.RBDymo24_6Pulsanti)
        Me.GBTipoCarta.Controls.Add(Me.RBDymo24_3Pulsanti)
        Me.GBTipoCarta.Controls.Add(Me.RBDymo12_6Pulsanti)
        Me.GBTipoCarta.Controls.Add(Me.RBDymo12_3Pulsanti)
        Me.GBTipoCarta.Location = New System.Drawing.Point(222, 358)
        Me.GBTipoCarta.Size = New System.Drawing.Size(330, 178)
        Me.GBTipoCarta.Name = "GBTipoCarta"
        Me.GBTipoCarta.TabStop = False
        '
        'RBCartaLibera
        '
        Me.RBCartaLibera.Checked = True
        Me.RBCartaLibera.Location = New System.Drawing.Point(10, 18)
        Me.RBCartaLibera.Size = New System.Drawing.Size(155, 36)
        Me.RBCartaLibera.Name = "RBCartaLibera"
        '
        'RBCarta6Pulsanti
        '
        Me.RBCarta6Pulsanti.Location = New System.Drawing.Point(10, 57)
        Me.RBCarta6Pulsanti.Size = New System.Drawing.Size(155, 36)
        Me.RBCarta6Pulsanti.Name = "RBCarta6Pulsanti"
        '
        'RBCarta3Pulsanti
        '
        Me.RBCarta3Pulsanti.Location = New System.Drawing.Point(10, 96)
        Me.RBCarta3Pulsanti.Size = New System.Drawing.Size(155, 36)
        Me.RBCarta3Pulsanti.Name = "RBCarta3Pulsanti"
        '
        'RBCartaModuloSingolo
        '
        Me.RBCartaModuloSingolo.Location = New System.Drawing.Point(10, 135)
        Me.RBCartaModuloSingolo.Size = New System.Drawing.Size(155, 36)
        Me.RBCartaModuloSingolo.Name = "RBCartaModuloSingolo"
        '
        'RBDymo24_6Pulsanti
        '
        Me.RBDymo24_6Pulsanti.Location = New System.Drawing.Point(170, 18)
        Me.RBDymo24_6Pulsanti.Size = New System.Drawing.Size(155, 36)
        Me.RBDymo24_6Pulsanti.Name = "RBDymo24_6Pulsanti"
        '
        'RBDymo24_3Pulsanti
        '
        Me.RBDymo24_3Pulsanti.Location = New System.Drawing.Point(170, 57)
        Me.RBDymo24_3Pulsanti.Size = New System.Drawing.Size(155, 36)
        Me.RBDymo24_3Pulsanti.Name = "RBDymo24_3Pulsanti"
        '
        'RBDymo12_6Pulsanti
        '
        Me.RBDymo12_6Pulsanti.Location = New System.Drawing.Point(170, 96)
        Me.RBDymo12_6Pulsanti.Size = New System.Drawing.Size(155, 36)
        Me.RBDymo12_6Pulsanti.Name = "RBDymo12_6Pulsanti"
        '
        'RBDymo12_3Pulsanti
        '
        Me.RBDymo12_3Pulsanti.Location = New System.Drawing.Point(170, 135)
        Me.RBDymo12_3Pulsanti.Size = New System.Drawing.Size(155, 36)
        Me.RBDymo12_3Pulsanti.Name = "RBDymo12_3Pulsanti"
        '
        'CBAutoSizeText
        '
        Me.CBAutoSizeText.Location = New System.Drawing.Point(12, 416)
        Me.CBAutoSizeText.Size = New System.Drawing.Size(200, 22)
        Me.CBAutoSizeText.Name = "CBAutoSizeText"
        Me.CBAutoSizeText.Text = "Auto size"
        '
        'CBAutoMinSizeText
        '
        Me.CBAutoMinSizeText.Location = New System.Drawing.Point(12, 440)
        Me.CBAutoMinSizeText.Size = New System.Drawing.Size(200, 22)
        Me.CBAutoMinSizeText.Name = "CBAutoMinSizeText"
        Me.CBAutoMinSizeText.Text = "Auto min size"
        '
        'GbIkallType
        '
        Me.GbIkallType.Controls.Add(Me.RbPritetixStandard)
        Me.GbIkallType.Controls.Add(Me.RbPritetixMetal)
        Me.GbIkallType.Location = New System.Drawing.Point(562, 358)
        Me.GbIkallType.Size = New System.Drawing.Size(200, 50)
        Me.GbIkallType.Name = "GbIkallType"
        Me.GbIkallType.TabStop = False
        Me.GbIkallType.Text = "Panel"
        '
        'RbPritetixStandard
        '
        Me.RbPritetixStandard.Checked = True
        Me.RbPritetixStandard.Location = New System.Drawing.Point(10, 20)
        Me.RbPritetixStandard.Size = New System.Drawing.Size(90, 22)
        Me.RbPritetixStandard.Name = "RbPritetixStandard"
        Me.RbPritetixStandard.Text = "Standard"
        '
        'RbPritetixMetal
        '
        Me.RbPritetixMetal.Location = New System.Drawing.Point(105, 20)
        Me.RbPritetixMetal.Size = New System.Drawing.Size(85, 22)
        Me.RbPritetixMetal.Name = "RbPritetixMetal"
        Me.RbPritetixMetal.Text = "Metal"
        '
        'GBPrintPreview
        '
        Me.GBPrintPreview.Controls.Add(Me.btnPrintPreview)
        Me.GBPrintPreview.Location = New System.Drawing.Point(562, 416)
        Me.GBPrintPreview.Size = New System.Drawing.Size(200, 60)
        Me.GBPrintPreview.Name = "GBPrintPreview"
        Me.GBPrintPreview.TabStop = False
        Me.GBPrintPreview.Text = "Print"
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Location = New System.Drawing.Point(10, 20)
        Me.btnPrintPreview.Size = New System.Drawing.Size(180, 30)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Text = "Preview"
        '
        'PictureBox2
        '
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Location = New System.Drawing.Point(12, 470)
        Me.PictureBox2.Size = New System.Drawing.Size(200, 66)
        Me.PictureBox2.Name = "PictureBox2"
        '
        'ImageListTreeBtn
        '
        Me.ImageListTreeBtn.ImageStream = CType(resources.GetObject("ImageListTreeBtn.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTreeBtn.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemLang, Me.MenuItemInfo})
        '
        'MenuItemLang
        '
        Me.MenuItemLang.Index = 0
        Me.MenuItemLang.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemLangAuto, Me.MenuItemLangIT, Me.MenuItemLangEN, Me.MenuItemLangFR, Me.MenuItemLangDE, Me.MenuItemLangNL, Me.MenuItemLangPT, Me.MenuItemLangES})
        Me.MenuItemLang.Text = "Language"
        '
        'MenuItemLangAuto
        '
        Me.MenuItemLangAuto.Index = 0
        Me.MenuItemLangAuto.RadioCheck = True
        '
        'MenuItemLangIT
        '
        Me.MenuItemLangIT.Index = 1
        Me.MenuItemLangIT.RadioCheck = True
        '
        'MenuItemLangEN
        '
        Me.MenuItemLangEN.Index = 2
        Me.MenuItemLangEN.RadioCheck = True
        '
        'MenuItemLangFR
        '
        Me.MenuItemLangFR.Index = 3
        Me.MenuItemLangFR.RadioCheck = True
        '
        'MenuItemLangDE
        '
        Me.MenuItemLangDE.Index = 4
        Me.MenuItemLangDE.RadioCheck = True
        '
        'MenuItemLangNL
        '
        Me.MenuItemLangNL.Index = 5
        Me.MenuItemLangNL.RadioCheck = True
        '
        'MenuItemLangPT
        '
        Me.MenuItemLangPT.Index = 6
        Me.MenuItemLangPT.RadioCheck = True
        '
        'MenuItemLangES
        '
        Me.MenuItemLangES.Index = 7
        Me.MenuItemLangES.RadioCheck = True
        '
        'MenuItemInfo
        '
        Me.MenuItemInfo.Index = 1
        Me.MenuItemInfo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemAbout})
        Me.MenuItemInfo.Text = "Info"
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Index = 0
        Me.MenuItemAbout.Text = "About"
        '
        'FormView
        '
        Me.ClientSize = New System.Drawing.Size(774, 548)
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me.GBTreeNav)
        Me.Controls.Add(Me.BtnNewFile)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnSaveFile)
        Me.Controls.Add(Me.btnFont)
        Me.Controls.Add(Me.tBFontDescr)
        Me.Controls.Add(Me.GBHorAlignement)
        Me.Controls.Add(Me.GBTipoCarta)
        Me.Controls.Add(Me.CBAutoSizeText)
        Me.Controls.Add(Me.CBAutoMinSizeText)
        Me.Controls.Add(Me.GbIkallType)
        Me.Controls.Add(Me.GBPrintPreview)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "FormView"
        Me.tabControl.ResumeLayout(False)
        Me.tabPage6Btn.ResumeLayout(False)
        Me.tabPage3Btn.ResumeLayout(False)
        Me.tabPage1Btn.ResumeLayout(False)
        Me.GBTreeNav.ResumeLayout(False)
        Me.GBHorAlignement.ResumeLayout(False)
        Me.GBTipoCarta.ResumeLayout(False)
        Me.GbIkallType.ResumeLayout(False)
        Me.GBPrintPreview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents RBCartaLibera As System.Windows.Forms.RadioButton
    Friend WithEvents RBCarta6Pulsanti As System.Windows.Forms.RadioButton
    Friend WithEvents RBCarta3Pulsanti As System.Windows.Forms.RadioButton
    Friend WithEvents RBCartaModuloSingolo As System.Windows.Forms.RadioButton
    Friend WithEvents GBTipoCarta As System.Windows.Forms.GroupBox
    Friend WithEvents CBAutoSizeText As System.Windows.Forms.CheckBox
    Friend WithEvents CBAutoMinSizeText As System.Windows.Forms.CheckBox
    Friend WithEvents TBCartellinoA6 As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItemLangAuto As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangEN As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangFR As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangDE As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangNL As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemInfo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLang As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangIT As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangPT As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemLangES As System.Windows.Forms.MenuItem
    Friend WithEvents RBDymo24_6Pulsanti As System.Windows.Forms.RadioButton
    Friend WithEvents RBDymo24_3Pulsanti As System.Windows.Forms.RadioButton
    Friend WithEvents RBDymo12_6Pulsanti As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents RbPritetixStandard As System.Windows.Forms.RadioButton
    Friend WithEvents RbPritetixMetal As System.Windows.Forms.RadioButton
    Friend WithEvents GbIkallType As System.Windows.Forms.GroupBox
    Friend WithEvents RBDymo12_3Pulsanti As System.Windows.Forms.RadioButton
End Class
