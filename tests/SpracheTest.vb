''' <summary>
''' UebersetzungLaden schreibt in die Standardinstanz My.Forms.frmHaupt, daher arbeiten diese Tests mit ihr.
''' Die gespeicherte Sprache wird am Ende wiederhergestellt.
''' </summary>
Public Class SpracheTest
    Implements IDisposable
    Private ReadOnly Gespeichert As String = _3DCS_Konverter.My.MySettings.Default.AppLanguage
    Private ReadOnly Form As frmHaupt = _3DCS_Konverter.My.MyProject.Forms.frmHaupt

    Public Sub New()
        Vorbereiten()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _3DCS_Konverter.My.MySettings.Default.AppLanguage = Gespeichert
        _3DCS_Konverter.My.MySettings.Default.Save()
    End Sub

    <Fact>
    Public Sub Sprachwahl_uebersetzt_Menues_und_Knoepfe_und_speichert_die_Sprache()
        ' All 17 names must load without a message and fill the five text lists with the same
        ' counts.
        For Each Sprache In {"German", "English", "French", "Italian", "Japanese", "Chinese Simplified", "Traditional Chinese", "Korean", "Dutch",
                             "Polish", "Portuguese", "Russian", "Swedish", "Spanish", "Czech", "Turkish", "Hungarian"}
            Assert.True(CBool(Rufe(Form, "ChangeLanguages", Sprache)), Sprache)
            Assert.Null(LetzteMeldung)
            Assert.Equal({26, 2, 3, 14, 25}, {LangStrForMenu.Count, LangStrForMsg.Count, LangStrForLicense.Count, LangStrForLicenseRequest.Count, LangStrForInfoAbout.Count})
        Next

        ' Add_Handler attaches the menu handlers, without which PerformClick would change nothing.
        Rufe(Form, "Add_Handler")
        ' MenuEnglish is checked first so the test can see the check move to German alone.
        Form.MenuEnglish.Checked = True
        MitMeldung(Sub() Form.MenuGerman.PerformClick())

        Assert.Equal({"Datei", "Sprache", "Speichern", "Beenden", "Info", "Lizenzinfo", "Datei:", "Ok", "Abbrechen", "Deutsch", "Ungarisch"},
                     {Form.DateiMenu.Text, Form.SpracheMenu.Text, Form.SaveMenu.Text, Form.BeendenMenu.Text, Form.InfoMenu.Text, Form.LizenzinfoMenu.Text,
                      Form.lblDevFileName.Text, Form.butOK.Text, Form.butCancel.Text, Form.MenuGerman.Text, Form.MenuHungarian.Text})
        Assert.Equal({"MenuGerman"}, Form.SpracheMenu.DropDownItems.Cast(Of ToolStripMenuItem).Where(Function(Item) Item.Checked).Select(Function(Item) Item.Name))
        ' Reload reads back the stored settings, so the assertion proves the choice was saved and
        ' not only set in memory.
        _3DCS_Konverter.My.MySettings.Default.Reload()
        Assert.Equal("German", _3DCS_Konverter.My.MySettings.Default.AppLanguage)
    End Sub

    <Fact>
    Public Sub ShowLicenseData_gibt_die_geladenen_Texte_an_die_Lizenz()
        ' The license stub uses LanguageStrings.Lizenz1 as the message title, so the expected
        ' title shows that the German texts were passed on.
        Rufe(Form, "ChangeLanguages", "German")

        Assert.True(CBool(Rufe(Form, "ShowLicenseData")))
        Assert.Equal("Lizenzinformationen für", LetzteMeldung)
        Assert.Equal(FormWindowState.Normal, Form.WindowState)
    End Sub
End Class
