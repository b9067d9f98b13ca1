''' <summary>
''' The Language menu and the About dialog.
''' </summary>
Public Class LanguageTests

    <Fact>
    Public Sub ItalianoReloadsTheTextsAndAutoRestoresThem()
        Using form = StartForm()
            ' Choosing Italiano reloads the tab texts and tool tips, and only that menu item is
            ' ticked.
            form.MenuItemLangIT.PerformClick()
            Assert.Equal("Pulsantiera 6 pulsanti", form.tabPage6Btn.Text)
            Assert.Equal("Apri un file", form.ToolTip.GetToolTip(form.btnOpen))
            Dim items = form.MenuItemLang.MenuItems.Cast(Of MenuItem)()
            Assert.Equal({"Italiano"}, items.Where(Function(m) m.Checked).Select(Function(m) m.Text).ToArray())

            ' Auto gives the English texts here; items is a lazy query, so it reads the ticks
            ' again at this point.
            form.MenuItemLangAuto.PerformClick()
            Assert.Equal("6-button panel", form.tabPage6Btn.Text)
            Assert.Equal({"Auto"}, items.Where(Function(m) m.Checked).Select(Function(m) m.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheWarningsOfTheChosenLanguage()
        Using form = StartForm()
            ' German is chosen before About opens, so the two warning labels are read in German;
            ' the reply then closes the dialog with its own OK button.
            form.MenuItemLangDE.PerformClick()
            Dim warnings As String() = Nothing
            Answer(Sub() form.MenuItemAbout.PerformClick(), Sub(d)
                                                                Dim about = CType(d, Art1235.FormAbout)
                                                                warnings = {about.Label4.Text, about.Label5.Text}
                                                                about.BtnOK.PerformClick()
                                                            End Sub)
            Assert.Equal({"Vor dem Druck auf Etikettenbögen eine Probeseite auf Normalpapier drucken.",
                          "Gedruckte Schilder vor Gebrauch prüfen: Größen können je nach Drucker abweichen."}, warnings)
        End Using
    End Sub

End Class
