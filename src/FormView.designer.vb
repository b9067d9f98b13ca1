Partial Class FormView
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents RbIkallStandard As System.Windows.Forms.RadioButton
    Friend WithEvents RbIkallMetal As System.Windows.Forms.RadioButton
    Friend WithEvents GbIkallType As System.Windows.Forms.GroupBox
    Friend WithEvents RBDymo12_3Pulsanti As System.Windows.Forms.RadioButton
End Class
