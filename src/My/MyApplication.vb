' Application-level startup handlers. Startup sets up file paths and picks the language, either
' from the INI file or from the system culture, and applies it to the current thread before any
' form is referenced. It then sets program strings by language, hides every form, prepares the
' main window and the number panel, and loads settings and profiles. Last, it starts the optional
' update check, news and the PDF library, and writes the version label. StartupNextInstance only
' brings the existing window forward.
Imports System.Globalization
Imports System.Threading

Namespace My
Partial Class MyApplication

    '   \\\ Otlavlivat peredacu komandnoi stroki pri zapuske +
    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        On Error Resume Next
        ' A second launch brings this instance's window to the front and makes the main form
        ' visible even if it was hidden. The second launch's command line is not read here.
        e.BringToForeground = True
        Application.MainForm.Visible = True
    End Sub

    '   \\\ Otlavlivat peredacu komandnoi stroki pri zapuske +
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        On Error Resume Next

        ' Setting paths to save and open files
        Polovinaklych = ""
        NamePapkaINISaveOpen = ""
        ' PutiFailovSohranenia runs before PutPapkaSaveOpenINI is used to build the language and
        ' profile paths.
        PutiFailovSohranenia()
        FilePolniiPutLang = PutPapkaSaveOpenINI & ""
        PutPapkaProfil = PutPapkaSaveOpenINI & ""

        ' Opredelit activnii Jazik Programmi
        ' Activnii iazik programmi brat iz faila INI esli on ne pustoi
        If UnicodeNaitiFail(FilePolniiPutLang) Then
            ActivLang = UniGetINI(FilePolniiPutLang, "걣걑걟걕", "걣걑걟걕", "")
        End If

        ' Activnii Jazik Programmi ravenstvu regionalnom nastroike
        If String.IsNullOrEmpty(ActivLang) Then
            ' Three system language codes map to one program language; every other code maps to
            ' the second one.
            Select Case CultureInfo.CurrentCulture.TwoLetterISOLanguageName.ToLower
                Case "¡¡", "铍铒", "ቛ" & ChrW(&H125F)
                    ActivLang = "¡¡"
                Case Else
                    ActivLang = "膇膍"
            End Select
        End If

        ' Both the formatting culture and the UI culture of the current thread follow ActivLang.
        Dim myCultureInfo As CultureInfo = Global.System.Globalization.CultureInfo.CreateSpecificCulture(ActivLang)
        Thread.CurrentThread.CurrentCulture = myCultureInfo
        Thread.CurrentThread.CurrentUICulture = myCultureInfo

        ' Data programmi
        If ActivLang = "¡¡" _
            Or ActivLang = "铍铒" _
            Or ActivLang = "ቛ" & ChrW(&H125F) _
            Then
            LangPrograma = "吒吴吱"
            NamePrograma = "⒍ⓒ⒮⒦ⓔ⒥ⓔ⒩ⓘ⒆⒎Ⓙ"
            EmailPrograma = ""
            SaitPrograma = ""
        Else
            LangPrograma = ""
            NamePrograma = "ᒆᒼᒧᒩᒩᒿᒞᒋᒖ"
            EmailPrograma = ""
            SaitPrograma = ""
        End If
        NomerVersionPrograma = "駫駷駨"
        VersionPrograma = "Öäððíêè§" + NomerVersionPrograma
        PutFileVersionSite = ""

        ' Ustanovit' razdelitel
        ModulAPI.UstanovitRazdelitel()

        ' Skriit formu esli oni otkritii
        FOknoNumberPDF.Hide()
        FOknoOProgramme.Hide()
        FOknoParentDelete.Hide()
        FOknoParentExport.Hide()
        FOknoParentLayer.Hide()
        FOknoParentMerge.Hide()
        FOknoParentNastroika.Hide()
        FOknoParentNumber.Hide()
        FOknoParentRotate.Hide()
        FOknoParentScale.Hide()
        FOknoParentSplit.Hide()
        FOknoRGB.Hide()

        'Sozdat' panel' v zagolovke
        FOknoNumberPDF.SubStartFormNumberPDF()

        ' Nastroit' panel' nastroek
        FOknoParentNumber.SubStartForm()
        ' The encoding index depends on LangPrograma, 5 versus 4. Index 9 on the frame combo needs
        ' at least ten items; an out-of-range index raises an error that On Error Resume Next
        ' skips.
        If LangPrograma = "吒吴吱" Then
            FOknoParentNumber.Combo_CodirovkaText.SelectedIndex = 5
        Else
            FOknoParentNumber.Combo_CodirovkaText.SelectedIndex = 4
        End If
        FOknoParentNumber.Combo_EdIzmerenia.SelectedIndex = 0
        FOknoParentNumber.Combo_RamkaTolshina.SelectedIndex = 9

        ' Zapolnit' Combo_Shrift
        SubZapolnitComboShrift()

        ' DoEvents() pereradat' upravlenie Windows, delaet formu sozdannoi
        My.Application.DoEvents()

        SubPoluchitNastroikiOknoParentNastroika()

        ' Zapolnit' spisok profilei
        PoluchitSpisokProfilIni() ' zapolnit' spisok
        ' While this is False, the main form's profile combo handler only records the selected
        ' name, without saving or loading, while SubPoluchitINIProfilName runs.
        MoznoIzmenitProfil = False
        SubPoluchitINIProfilName()
        MoznoIzmenitProfil = True
        ' The profile named in the combo is loaded with False as the second argument, unlike the
        ' True used when the user switches profiles.
        SubGetProfil(FOknoNumberPDF.MnuProfilCombo.Text, False)

        SubIzmenitKartinka()

        ZapuskProgrammi = True
        ' When this file is not found, the current settings are saved with SubSaveProfil and news
        ' is skipped; news starts only when the file exists.
        Dim TrebovaloZapustit As Boolean = UnicodeNaitiFail(
            PutPapkaSaveOpenINI & "")
        ' Sohranit' profil
        If Not TrebovaloZapustit Then
            SubSaveProfil("")
        End If

        ' Ustanovit obnovlenie
        If FOknoParentNastroika.Check_ProverkaObnovlenia.Checked = True Then
            ModulDLLUpdate.StartUpdate()
        End If

        ' Novosti
        If TrebovaloZapustit = True Then
            ModulDLLNews.StartNews()
        End If

        ' Poluchit' PDF biblioteku
        ModulPDF.GetLib()
        ' The label combines the version number, GetBit3264 and PDFBit, and is built after GetLib
        ' has run.
        FOknoNumberPDF.BitToolStripMenuItem.Text = NomerVersionPrograma _
            + "ｔ．" + GetBit3264() + "" _
            + PDFBit + "⼸"

    End Sub

End Class
End Namespace
