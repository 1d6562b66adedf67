Module FOknoParentDeleteModulINI
    Sub SubSohranitNastroikiOknoParentDelete()
        On Error Resume Next
        Dim PrIniFile As String = PutPapkaProfil +
                                  mStr(514)
        Dim IniSection As String = mStr(515)
        If _
            UnicodeNaitiFail(PrIniFile) = False Then
            Call UnicodeSozdatFile(
                                     PrIniFile)
        End If
        Dim fok As FOknoParentDelete =
                FOknoParentDelete
        Call UniWriteINI(PrIniFile, IniSection, mStr(516),
                         fok.Option_FileAll.Checked)
        Call UniWriteINI(PrIniFile, IniSection, mStr(517),
                         fok.Option_FileActiv.Checked)
        Call UniWriteINI(PrIniFile, IniSection, mStr(518),
                         fok.Option_Delete.Checked)
        Call UniWriteINI(PrIniFile, IniSection, mStr(519),
                         fok.Option_Ostavit.Checked)
        Call UniWriteINI(PrIniFile, IniSection, mStr(520),
                         fok.Check_OstavitFastMetod.CheckState)
        Call _
            UniWriteINI(PrIniFile, IniSection, mStr(521),
                        fok.Text_ViborPage.Text)
        fok = Nothing
    End Sub

    Sub SubPoluchitNastroikiOknoParentDelete()
        On Error Resume Next
        Dim PrIniFile As String = PutPapkaProfil +
                                  mStr(522)
        Dim fok As FOknoParentDelete =
                FOknoParentDelete
        Dim IniSection As String = mStr(523)

        fok.Option_FileAll.Checked = CBool(
                UniGetINI(PrIniFile, IniSection, mStr(524),
                          fok.Option_FileAll.Checked)
                )
        fok.Option_FileActiv.Checked = CBool(
                UniGetINI(PrIniFile, IniSection, mStr(525),
                          fok.Option_FileActiv.Checked)
                )
        fok.Option_Delete.Checked = CBool(UniGetINI(PrIniFile, IniSection, mStr(526), fok.Option_Delete.Checked))
        fok.Option_Ostavit.Checked = CBool(
                UniGetINI(PrIniFile, IniSection, mStr(527),
                          fok.Option_Ostavit.Checked)
                )
        fok.Check_OstavitFastMetod.CheckState = CType(
                UniGetINI(PrIniFile, IniSection, mStr(528),
                          fok.Check_OstavitFastMetod.CheckState), CheckState)
        fok.Text_ViborPage.Text =
                UniGetINI(PrIniFile, IniSection, mStr(529),
                          fok.Text_ViborPage.Text)

        fok = Nothing
    End Sub

End Module
