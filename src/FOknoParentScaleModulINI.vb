Module FOknoParentScaleModulINI
    Public Sub SubSohranitNastroikiOknoParentScale()
        'процедура сохранения настроек диалогп окна

        On Error Resume Next
        
        Dim fIniFile As String
        fIniFile = PutPapkaProfil & ProfilOknoParentScaleIni

        Dim RazdelProgram As String
        RazdelProgram = ProfilOknoParentScaleSekcia

        If UnicodeNaitiFail(fIniFile) = False Then
            UnicodeSozdatFile(fIniFile)
        End If

        With FOknoParentScale
            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleFileAll, .Option_FileAll.Checked)                         'включить в расчет все файлы
            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleFileActiv, .Option_FileActiv.Checked)                       'включить в расчет только активный файл

            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleAllPage, .Option_AllPage.Checked)                         'включить в расчет все страницы
            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleViborPage, .Option_ViborPage.Checked)                       'включить в расчет выбранные страницы
            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleViborPageString, .Text_ViborPage.Text)                            'текст строки с выбранными страницами

            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleFormat, .Combo_ScaleFormat.Text)                         'формат для масштабирования
            UniWriteINI(fIniFile, RazdelProgram, ProfilOknoParentScaleCenter, .Check_ScaleCenter.CheckState)                   'центрирование по формату

        End With

    End Sub
    Public Sub SubPoluchitNastroikiOknoParentScale()
        'процедура получает настройки диалогового окна
        On Error Resume Next
        
        Dim fIniFile As String
        fIniFile = PutPapkaProfil & ProfilOknoParentScaleIni

        With FOknoParentScale
            Dim RazdelProgram As String
            RazdelProgram = ProfilOknoParentScaleSekcia

            .Option_FileAll.Checked = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleFileAll, .Option_FileAll.Checked)                 'включить в расчет все файлы
            .Option_FileActiv.Checked = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleFileActiv, .Option_FileActiv.Checked)             'включить в расчет только активный файл

            .Option_AllPage.Checked = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleAllPage, .Option_AllPage.Checked)                 'включить в расчет все страницы
            .Option_ViborPage.Checked = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleViborPage, .Option_ViborPage.Checked)             'включить в расчет выбранные страницы
            .Text_ViborPage.Text = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleViborPageString, .Text_ViborPage.Text)                       'текст строки с выбранными страницами

            .Combo_ScaleFormat.Text = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleFormat, .Combo_ScaleFormat.Text)                 'формат для масштабирования
            .Check_ScaleCenter.CheckState = UniGetINI(fIniFile, RazdelProgram, ProfilOknoParentScaleCenter, .Check_ScaleCenter.CheckState)     'центрирование

        End With
    End Sub
End Module
