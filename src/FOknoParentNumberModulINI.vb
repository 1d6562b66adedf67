Option Explicit On

''' <summary>
''' Keeps the FOknoParentNumber window settings in the profile folder's FOknoParentNumber.ini, all
''' under one section, and restores them from it.
''' </summary>
Module FOknoParentNumberModulINI
    ' Ключ INI и элемент окна; значение по типу элемента (цвета — ARGB).
    Private Function SpisokNastroek() As Object()
        With FOknoParentNumber
            ' The array alternates key and control: even indexes hold INI keys and odd indexes
            ' hold the matching controls. Both the save and the load loop walk it in steps of two,
            ' so a new setting must be added as a key and control pair, kept together.
            Return New Object() {
                "SheetPagePointFileAll", .Option_FileAll, "SheetPagePointFileActiv", .Option_FileActiv,
                "AllPage", .Option_AllPage, "NeChetniePage", .Option_NeChetniePage, "ChetniePage", .Option_ChetniePage,
                "UgolCentrNiz", .Option_UgolCentrNiz, "UgolPravNiz", .Option_UgolPravNiz, "UgolPravCentr", .Option_UgolPravCentr,
                "UgolPravVerh", .Option_UgolPravVerh, "UgolCentrVerh", .Option_UgolCentrVerh, "UgolLevVerh", .Option_UgolLevVerh,
                "UgolLevCentr", .Option_UgolLevCentr, "UgolLevNiz", .Option_UgolLevNiz,
                "TextPositionUgol", .Option_TextPositionUgol, "TextPositionCentr", .Option_TextPositionCentr,
                "ViravTextAuto", .Option_ViravTextAuto, "ViravTextLeft", .Option_ViravTextLeft,
                "ViravTextCentr", .Option_ViravTextCentr, "ViravTextRight", .Option_ViravTextRight,
                "PoleLevoe", .Text_PoleLevoe, "PolePravoe", .Text_PolePravoe, "PoleVerh", .Text_PoleVerh, "PoleNiz", .Text_PoleNiz,
                "EdIzmerenia", .Combo_EdIzmerenia,
                "StartNomer", .Text_StartNomer, "IntervalNomer", .Text_IntervalNomer, "ListStart", .Text_ListStart, "ListEnd", .Text_ListEnd,
                "ViborPage", .Check_ViborPage, "ViborPageText", .Text_ViborPage, "PrefixText", .Text_PrefixText, "SuffixText", .Text_SuffixText,
                "VpisatNumberPage", .Check_VpisatNumberPage, "VsegoStranic", .Check_VsegoStranic,
                "StartVkazdomFile", .Option_StartVkazdomFile, "StartSkvoznoi", .Option_StartSkvoznoi,
                "Shrift", .Combo_Shrift, "TextRazmer", .Combo_TextRazmer, "TextPovorot", .Combo_TextPovorot,
                "TextJirnii", .Check_TextJirnii, "TextKursiv", .Check_TextKursiv, "Prozrachnost", .Slider_Prozrachnost,
                "TipTextArabic", .Option_TipTextArabic, "TipTextRim", .Option_TipTextRim, "TipTextBukva", .Option_TipTextBukva,
                "TextVnedrit", .Check_TextVnedrit, "CodirovkaText", .Check_CodirovkaText, "CodirovkaTextIndex", .Combo_CodirovkaText,
                "Simetria", .Check_Simetria,
                "Podlojka", .Check_Podlojka, "PodlojkaPoText", .Check_PodlojkaPoText, "OnlyPodlojka", .Check_OnlyPodlojka,
                "PodlojkaUchetVisotaBukvi", .Check_PodlojkaUchetVisotaBukvi,
                "Ramka", .Check_Ramka, "RamkaTolshina", .Combo_RamkaTolshina,
                "RamkaLevoe", .Check_RamkaLevoe, "RamkaPravoe", .Check_RamkaPravoe, "RamkaVerh", .Check_RamkaVerh, "RamkaNiz", .Check_RamkaNiz,
                "RamkaDlina", .Text_RamkaDlina, "RamkaVisota", .Text_RamkaVisota,
                "TextColor", .Picture_TextColor, "PodlojkaColor", .Picture_PodlojkaColor, "RamkaColor", .Picture_RamkaColor}
        End With
    End Function

    ''' <summary>
    ''' The controls are typed as Object, so their members are resolved at run time. A DropDownList
    ''' combo is stored by its index rather than its text. Colours are stored as a signed ARGB
    ''' integer; for example, opaque red (255, 0, 0) becomes -65536.
    ''' </summary>
    Private Function ZnachenieControl(ByVal C As Object) As String
        If TypeOf C Is RadioButton OrElse TypeOf C Is CheckBox Then Return CStr(C.Checked)
        If TypeOf C Is ComboBox AndAlso C.DropDownStyle = ComboBoxStyle.DropDownList Then Return CStr(C.SelectedIndex)
        If TypeOf C Is TrackBar Then Return CStr(C.Value)
        If TypeOf C Is PictureBox Then Return CStr(C.BackColor.ToArgb)
        Return C.Text
    End Function

    Public Sub SubSohranitNastroikiOknoParentNumber()
        ' With On Error Resume Next, a failure on one key moves on to the next statement, so the
        ' remaining keys are still written.
        On Error Resume Next
        Dim PutIniLocal As String = PutPapkaProfil & RazdelitelPuti & "FOknoParentNumber.ini"
        Dim NameSectionLocal As String = "Настройки окна 'FOknoParentNumber'"
        If Not UnicodeNaitiFail(PutIniLocal) Then UnicodeSozdatFile(PutIniLocal)
        Dim Spisok As Object() = SpisokNastroek()
        ' Each key goes to the INI with the text that ZnachenieControl produces for its control.
        For i As Integer = 0 To UBound(Spisok) Step 2
            UniWriteINI(PutIniLocal, NameSectionLocal, Spisok(i), ZnachenieControl(Spisok(i + 1)))
        Next
    End Sub

    ''' <summary>
    ''' The loop reverses SubSohranitNastroikiOknoParentNumber. The control's current text form is
    ''' passed along with each key.
    ''' </summary>
    Public Sub SubPoluchitNastroikiOknoParentNumber()
        On Error Resume Next
        Dim PutIniLocal As String = PutPapkaProfil & RazdelitelPuti & "FOknoParentNumber.ini"
        Dim NameSectionLocal As String = "Настройки окна 'FOknoParentNumber'"
        Dim Spisok As Object() = SpisokNastroek()
        For i As Integer = 0 To UBound(Spisok) Step 2
            Dim C As Object = Spisok(i + 1)
            Dim Znachenie As String = UniGetINI(PutIniLocal, NameSectionLocal, Spisok(i), ZnachenieControl(C))
            ' The type tests run in the same order as in ZnachenieControl, so each value is parsed
            ' the way it was written. If a stored value is malformed, CBool or CInt raises an
            ' error, that assignment is skipped, and the control keeps its state. The same happens
            ' when a TrackBar value falls outside Minimum..Maximum.
            If TypeOf C Is RadioButton OrElse TypeOf C Is CheckBox Then
                C.Checked = CBool(Znachenie)
            ElseIf TypeOf C Is ComboBox AndAlso C.DropDownStyle = ComboBoxStyle.DropDownList Then
                C.SelectedIndex = CInt(Znachenie)
            ElseIf TypeOf C Is TrackBar Then
                C.Value = CInt(Znachenie)
            ElseIf TypeOf C Is PictureBox Then
                ' FromArgb(Int32) restores the alpha channel as well, so -65536 becomes opaque red
                ' again.
                C.BackColor = Color.FromArgb(CInt(Znachenie))
            Else
                C.Text = Znachenie
            End If
        Next
        ' This runs after the loop so the PDF colour globals that SubNumberPage draws with match
        ' the restored picture colours.
        SubPoluchitFormatColorNumber()
    End Sub

    ' Цвета картинок в PDFRGBTextColor, PDFPodlojkaRGBColor, PDFRamkaRGBColor (0…1).
    Public Sub SubPoluchitFormatColorNumber()
        ' SubNumberPage reads only these globals, not the picture boxes, so the globals must be
        ' refreshed whenever a picture colour changes.
        With FOknoParentNumber
            PDFRGBTextColor = FormatColorIz(.Picture_TextColor.BackColor)
            PDFPodlojkaRGBColor = FormatColorIz(.Picture_PodlojkaColor.BackColor)
            PDFRamkaRGBColor = FormatColorIz(.Picture_RamkaColor.BackColor)
        End With
    End Sub

    ''' <summary>
    ''' Each 0–255 channel is divided by 255; for example, 128 becomes about 0.502. Alpha is
    ''' dropped. The result is built by assigning to the function name.
    ''' </summary>
    Private Function FormatColorIz(ByVal Cvet As Color) As FormatColor
        FormatColorIz.Red = Cvet.R / 255
        FormatColorIz.Green = Cvet.G / 255
        FormatColorIz.Blue = Cvet.B / 255
    End Function
End Module
