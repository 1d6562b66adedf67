Module FOknoParentScaleModulINI
    Public Sub SubSohranitNastroikiOknoParentScale()
        'процедура сохранения настроек диалогп окна

        On Error Resume Next
        
        Dim fIniFile As String
        fIniFile = PutPapkaProfil & MEN

        Dim RazdelProgram As String
        RazdelProgram = KNF

        If UnicodeNaitiFail(fIniFile) = False Then
            UnicodeSozdatFile(fIniFile)
        End If

        With FOknoParentScale
            UniWriteINI(fIniFile, RazdelProgram, CNT1, .Option_FileAll.Checked)                         'включить в расчет все файлы
            UniWriteINI(fIniFile, RazdelProgram, KFR1, .Option_FileActiv.Checked)                       'включить в расчет только активный файл

            UniWriteINI(fIniFile, RazdelProgram, CNT2, .Option_AllPage.Checked)                         'включить в расчет все страницы
            UniWriteINI(fIniFile, RazdelProgram, KFR2, .Option_ViborPage.Checked)                       'включить в расчет выбранные страницы
            UniWriteINI(fIniFile, RazdelProgram, TFR1, .Text_ViborPage.Text)                            'текст строки с выбранными страницами

            UniWriteINI(fIniFile, RazdelProgram, Cmpt, .Combo_ScaleFormat.Text)                         'формат для масштабирования
            UniWriteINI(fIniFile, RazdelProgram, chkB, .Check_ScaleCenter.CheckState)                   'центрирование по формату

        End With

    End Sub
    Public Sub SubPoluchitNastroikiOknoParentScale()
        'процедура получает настройки диалогового окна
        On Error Resume Next
        
        Dim fIniFile As String
        fIniFile = PutPapkaProfil & MEN

        With FOknoParentScale
            Dim RazdelProgram As String
            RazdelProgram = KNF

            .Option_FileAll.Checked = UniGetINI(fIniFile, RazdelProgram, CNT1, .Option_FileAll.Checked)                 'включить в расчет все файлы
            .Option_FileActiv.Checked = UniGetINI(fIniFile, RazdelProgram, KFR1, .Option_FileActiv.Checked)             'включить в расчет только активный файл

            .Option_AllPage.Checked = UniGetINI(fIniFile, RazdelProgram, CNT2, .Option_AllPage.Checked)                 'включить в расчет все страницы
            .Option_ViborPage.Checked = UniGetINI(fIniFile, RazdelProgram, KFR2, .Option_ViborPage.Checked)             'включить в расчет выбранные страницы
            .Text_ViborPage.Text = UniGetINI(fIniFile, RazdelProgram, TFR1, .Text_ViborPage.Text)                       'текст строки с выбранными страницами

            .Combo_ScaleFormat.Text = UniGetINI(fIniFile, RazdelProgram, Cmpt, .Combo_ScaleFormat.Text)                 'формат для масштабирования
            .Check_ScaleCenter.CheckState = UniGetINI(fIniFile, RazdelProgram, chkB, .Check_ScaleCenter.CheckState)     'центрирование

        End With
    End Sub
End Module
