' Handles the view form's two text-sizing check boxes, its language menu and its About item. The
' two sizing boxes exclude each other, but both may be clear. Each language item stores a culture
' in the shared FormCultureInfo field, leaves only its own menu entry checked, and then calls
' LoadResourceString. The About handler later reads the same field to pick localized strings from
' FormResourceManager. Each language handler assigns the culture before making that call.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text
Imports CrystalDecisions.ReportSource

Partial Public Class FormView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unchecking the other box raises its CheckedChanged handler, but that handler acts only when
    ''' its box is checked, so the pair never loops; e.g. checking this box while the other is
    ''' checked leaves this one checked and the other clear.
    ''' </summary>
    Private Sub CBAutoSizeText_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBAutoSizeText.CheckedChanged

        If (CBAutoSizeText.Checked) Then
            CBAutoMinSizeText.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Same as the handler above with the roles swapped; clearing this box changes nothing else, so
    ''' both boxes can end up unchecked.
    ''' </summary>
    Private Sub CBAutoMinSizeText_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBAutoMinSizeText.CheckedChanged

        If (CBAutoMinSizeText.Checked) Then
            CBAutoSizeText.Checked = False
        End If


    End Sub

    Private Sub MenuItemLangAuto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangAuto.Click

        ' Auto follows Application.CurrentCulture, the current thread's culture, rather than a
        ' fixed tag, so the result depends on the thread or system settings at the moment of the
        ' click.
        FormCultureInfo = System.Windows.Forms.Application.CurrentCulture

        ' Every language handler rewrites all eight Checked flags so exactly one item stays
        ' checked; adding a language item means adding a line to each handler.
        MenuItemLangAuto.Checked = True
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = False

        ' Called after FormCultureInfo is assigned so that it sees the newly chosen culture.
        LoadResourceString()

    End Sub

    Private Sub MenuItemLangIT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangIT.Click

        ' CreateSpecificCulture with a language-region tag yields a specific culture, so regional
        ' formats as well as the language follow the choice.
        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("it-IT")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = True
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = False

        LoadResourceString()

    End Sub

    Private Sub MenuItemLangEN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangEN.Click

        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = True
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = False

        LoadResourceString()

    End Sub

    Private Sub MenuItemLangFR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangFR.Click

        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("fr-FR")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = True
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = False

        LoadResourceString()

    End Sub

    Private Sub MenuItemLangDE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangDE.Click

        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("de-DE")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = True
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = False

        LoadResourceString()

    End Sub

    Private Sub MenuItemLangNL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangNL.Click

        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("nl-NL")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = True
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = False

        LoadResourceString()

    End Sub

    Private Sub MenuItemLangPT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangPT.Click

        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("pt-PT")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = True
        MenuItemLangES.Checked = False

        LoadResourceString()

    End Sub

    Private Sub MenuItemLangES_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemLangES.Click

        FormCultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")

        MenuItemLangAuto.Checked = False
        MenuItemLangIT.Checked = False
        MenuItemLangEN.Checked = False
        MenuItemLangFR.Checked = False
        MenuItemLangDE.Checked = False
        MenuItemLangNL.Checked = False
        MenuItemLangPT.Checked = False
        MenuItemLangES.Checked = True

        LoadResourceString()

    End Sub
    Private Sub MenuItemAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemAbout.Click


        Dim dialog1 As FormAbout

        dialog1 = New FormAbout()

        ' Both label texts are looked up in FormResourceManager with the current FormCultureInfo,
        ' so the dialog follows the last language menu choice.
        dialog1.Label4.Text = FormResourceManager.GetString("FormAbout_LabelWarning_3_X", FormCultureInfo)
        dialog1.Label5.Text = FormResourceManager.GetString("FormAbout_LabelWarning_2_1", FormCultureInfo)

        dialog1.ShowDialog()
        ' ShowDialog blocks until the dialog closes, and a form shown modally is not disposed when
        ' it closes, so it is disposed here explicitly.
        dialog1.Dispose()

    End Sub
End Class
