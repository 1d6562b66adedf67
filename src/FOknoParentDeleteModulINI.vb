''' <summary>
''' Saves and restores the state of the FOknoParentDelete form's controls in an INI file in the
''' profile folder, one key per control. The save routine writes four option buttons' Checked
''' values, one check box's CheckState and one text box's text. The load routine reads six values
''' back into the same controls, passing each control's current value as the default for a missing
''' key. Both routines use On Error Resume Next, so a failing statement is skipped and the next one
''' still runs.
''' </summary>
Module FOknoParentDeleteModulINI
    Sub SubSohranitNastroikiOknoParentDelete()
        On Error Resume Next
        Dim PrIniFile As String = PutPapkaProfil +
                                  mStr(514)
        Dim IniSection As String = mStr(515)
        ' The file is created when it is not found, so the writes below have a file to go into.
        If _
            UnicodeNaitiFail(PrIniFile) = False Then
            Call UnicodeSozdatFile(
                                     PrIniFile)
        End If
        With FOknoParentDelete
            Call UniWriteINI(PrIniFile, IniSection, mStr(516),
                             .Option_FileAll.Checked)
            Call UniWriteINI(PrIniFile, IniSection, mStr(517),
                             .Option_FileActiv.Checked)
            Call UniWriteINI(PrIniFile, IniSection, mStr(518),
                             .Option_Delete.Checked)
            Call UniWriteINI(PrIniFile, IniSection, mStr(519),
                             .Option_Ostavit.Checked)
            Call UniWriteINI(PrIniFile, IniSection, mStr(520),
                             .Check_OstavitFastMetod.CheckState)
            Call _
                UniWriteINI(PrIniFile, IniSection, mStr(521),
                            .Text_ViborPage.Text)
        End With
    End Sub

    Sub SubPoluchitNastroikiOknoParentDelete()
        On Error Resume Next
        Dim PrIniFile As String = PutPapkaProfil +
                                  mStr(522)
        With FOknoParentDelete
            Dim IniSection As String = mStr(523)

            ' CBool turns the stored value back into a Boolean for Checked.
            .Option_FileAll.Checked = CBool(
                    UniGetINI(PrIniFile, IniSection, mStr(524),
                              .Option_FileAll.Checked)
                    )
            .Option_FileActiv.Checked = CBool(
                    UniGetINI(PrIniFile, IniSection, mStr(525),
                              .Option_FileActiv.Checked)
                    )
            .Option_Delete.Checked = CBool(UniGetINI(PrIniFile, IniSection, mStr(526), .Option_Delete.Checked))
            .Option_Ostavit.Checked = CBool(
                    UniGetINI(PrIniFile, IniSection, mStr(527),
                              .Option_Ostavit.Checked)
                    )
            ' CheckState and Text take the returned value with no explicit conversion.
            .Check_OstavitFastMetod.CheckState =
                    UniGetINI(PrIniFile, IniSection, mStr(528),
                              .Check_OstavitFastMetod.CheckState)
            .Text_ViborPage.Text =
                    UniGetINI(PrIniFile, IniSection, mStr(529),
                              .Text_ViborPage.Text)

        End With
    End Sub

End Module
