Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class UserMessage

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Art1235.UserMessage", GetType(UserMessage).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property BtnAumentaDim_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnAumentaDim_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnClearCurrent_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnClearCurrent_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnDiminuisciDim_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnDiminuisciDim_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnExportPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnExportPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnFirst_tooltip() As String
        Get
            Return ResourceManager.GetString("btnFirst_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnFirstPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnFirstPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnFont_tooltip() As String
        Get
            Return ResourceManager.GetString("btnFont_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnLast_tooltip() As String
        Get
            Return ResourceManager.GetString("btnLast_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnLastPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnLastPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnModify_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnModify_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnNew_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnNew_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnNewFile_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnNewFile_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnNext_tooltip() As String
        Get
            Return ResourceManager.GetString("btnNext_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnNextPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnNextPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnOpen_tooltip() As String
        Get
            Return ResourceManager.GetString("btnOpen_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnPrev_tooltip() As String
        Get
            Return ResourceManager.GetString("btnPrev_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnPrevPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnPrevPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnPrintPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("btnPrintPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnSaveFile_tooltip() As String
        Get
            Return ResourceManager.GetString("btnSaveFile_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnSaveInsert_tooltip() As String
        Get
            Return ResourceManager.GetString("btnSaveInsert_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property BtnStampa_tooltip() As String
        Get
            Return ResourceManager.GetString("BtnStampa_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CBAutoMinSizeText_tooltip() As String
        Get
            Return ResourceManager.GetString("CBAutoMinSizeText_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CBAutoSizeText_tooltip() As String
        Get
            Return ResourceManager.GetString("CBAutoSizeText_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CbZoomPreview_itemIndex0() As String
        Get
            Return ResourceManager.GetString("CbZoomPreview_itemIndex0", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CbZoomPreview_itemIndex1() As String
        Get
            Return ResourceManager.GetString("CbZoomPreview_itemIndex1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CbZoomPreview_Text() As String
        Get
            Return ResourceManager.GetString("CbZoomPreview_Text", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CbZoomPreview_tooltip() As String
        Get
            Return ResourceManager.GetString("CbZoomPreview_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FormAbout_LabelWarning_2_1() As String
        Get
            Return ResourceManager.GetString("FormAbout_LabelWarning_2_1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FormAbout_LabelWarning_3_X() As String
        Get
            Return ResourceManager.GetString("FormAbout_LabelWarning_3_X", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FormReportPreview_Text() As String
        Get
            Return ResourceManager.GetString("FormReportPreview_Text", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GBHorAlignement_tooltip() As String
        Get
            Return ResourceManager.GetString("GBHorAlignement_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GBTipoCarta_tooltip() As String
        Get
            Return ResourceManager.GetString("GBTipoCarta_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MenuItemAbout_Text() As String
        Get
            Return ResourceManager.GetString("MenuItemAbout_Text", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MenuItemLang_Text() As String
        Get
            Return ResourceManager.GetString("MenuItemLang_Text", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgClearCurrent() As String
        Get
            Return ResourceManager.GetString("msgClearCurrent", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInvalidFile() As String
        Get
            Return ResourceManager.GetString("msgInvalidFile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RBCarta3Pulsanti_tooltip() As String
        Get
            Return ResourceManager.GetString("RBCarta3Pulsanti_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RBCarta6Pulsanti_tooltip() As String
        Get
            Return ResourceManager.GetString("RBCarta6Pulsanti_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RBCartaLibera_tooltip() As String
        Get
            Return ResourceManager.GetString("RBCartaLibera_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RBCartaModuloSingolo_tooltip() As String
        Get
            Return ResourceManager.GetString("RBCartaModuloSingolo_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabPage1Btn_tooltip() As String
        Get
            Return ResourceManager.GetString("tabPage1Btn_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabPage3Btn_tooltip() As String
        Get
            Return ResourceManager.GetString("tabPage3Btn_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabPage6Btn_tooltip() As String
        Get
            Return ResourceManager.GetString("tabPage6Btn_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tBCurrPageNum_tooltip() As String
        Get
            Return ResourceManager.GetString("tBCurrPageNum_tooltip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tBShowCurrRec_tooltip() As String
        Get
            Return ResourceManager.GetString("tBShowCurrRec_tooltip", resourceCulture)
        End Get
    End Property
End Class
