''' <summary>
''' Saves and restores five FOknoParentMerge controls in the program's INI file under section
''' FOknoParentMerge, using the control and property name as each key. Loading passes each control's
''' current value as the default, so a missing key leaves that control unchanged.
''' </summary>
Module FOknoParentMergeModulINI
    Sub SubSohranitNastroikiOknoParentMerge()
        On Error Resume Next
        ' Here a separator is placed between the profile folder and the INI file name.
        Dim PutINI As String = PutPapkaProfil & RazdelitelPuti & PutINIFileProgramm
        Dim Sekciia As String = "FOknoParentMerge"
        If Not UnicodeNaitiFail(PutINI) Then UnicodeSozdatFile(PutINI)
        With FOknoParentMerge
            UniWriteINI(PutINI, Sekciia, "Option_AllFile.Checked", .Option_AllFile.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_ViborFile.Checked", .Option_ViborFile.Checked)
            UniWriteINI(PutINI, Sekciia, "Text_ViborPage.Text", .Text_ViborPage.Text)
            UniWriteINI(PutINI, Sekciia, "Option_AlgoritmStandart.Checked", .Option_AlgoritmStandart.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_AlgoritmFast.Checked", .Option_AlgoritmFast.Checked)
        End With
    End Sub

    Sub SubPoluchitNastroikiOknoParentMerge()
        On Error Resume Next
        Dim PutINI As String = PutPapkaProfil & RazdelitelPuti & PutINIFileProgramm
        Dim Sekciia As String = "FOknoParentMerge"
        With FOknoParentMerge
            ' A stored value that CBool cannot read raises, and On Error Resume Next skips only
            ' that assignment.
            .Option_AllFile.Checked = CBool(UniGetINI(PutINI, Sekciia, "Option_AllFile.Checked", .Option_AllFile.Checked))
            .Option_ViborFile.Checked = CBool(UniGetINI(PutINI, Sekciia, "Option_ViborFile.Checked", .Option_ViborFile.Checked))
            .Text_ViborPage.Text = UniGetINI(PutINI, Sekciia, "Text_ViborPage.Text", .Text_ViborPage.Text)
            .Option_AlgoritmStandart.Checked = CBool(UniGetINI(PutINI, Sekciia, "Option_AlgoritmStandart.Checked", .Option_AlgoritmStandart.Checked))
            .Option_AlgoritmFast.Checked = CBool(UniGetINI(PutINI, Sekciia, "Option_AlgoritmFast.Checked", .Option_AlgoritmFast.Checked))
        End With
    End Sub
End Module
