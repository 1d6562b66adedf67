''' <summary>
''' Saves the FOknoParentLayer form's control states into a section of the program's INI file in the
''' profile folder, and loads them back. Saving makes sure the file exists, then writes one key per
''' control, named after the control and its property. Loading reads the same keys back into the
''' controls, passing each control's current value as the default, and does not create the file. The
''' keys and section name must match in both subs, or a saved value is never read back.
''' </summary>
Module FOknoParentLayerModulINI
    Sub SubSohranitNastroikiOknoParentLayer()
        ' With Resume Next, a write that fails is skipped and the remaining keys are still
        ' written.
        On Error Resume Next
        Dim PutINI As String, Sekciia As String
        'Задать путь к INI файлу
        PutINI = PutPapkaProfil & PutINIFileProgramm
        ' The section name must match the one used in SubPoluchitNastroikiOknoParentLayer.
        Sekciia = "FOknoParentLayer"
        'Создаем файл если его нет
        If Not UnicodeNaitiFail(PutINI) Then
            UnicodeSozdatFile(PutINI)
        End If
        With FOknoParentLayer
            ' Checked is a Boolean here, so it is implicitly converted to a string for writing.
            UniWriteINI(PutINI, Sekciia, "Option_FileAll.Checked", .Option_FileAll.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_FileActiv.Checked", .Option_FileActiv.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_AllPage.Checked", .Option_AllPage.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_ViborPage.Checked", .Option_ViborPage.Checked)
            UniWriteINI(PutINI, Sekciia, "Text_ViborPage.Text", .Text_ViborPage.Text)
            UniWriteINI(PutINI, Sekciia, "Option_VidimostON.Checked", .Option_VidimostON.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_VidimostOFF.Checked", .Option_VidimostOFF.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_ZablokON.Checked", .Option_ZablokON.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_ZablokOFF.Checked", .Option_ZablokOFF.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_LayerDelete.Checked", .Option_LayerDelete.Checked)
            UniWriteINI(PutINI, Sekciia, "Option_LayerPereimenovat.Checked", .Option_LayerPereimenovat.Checked)
            ' CheckState is an enum, so it is turned into a string with CStr before writing.
            UniWriteINI(PutINI, Sekciia, "Check_LayerALL.CheckState", CStr(.Check_LayerALL.CheckState))
            UniWriteINI(PutINI, Sekciia, "Text_LayerName.Text", .Text_LayerName.Text)
            UniWriteINI(PutINI, Sekciia, "Text_LayerOldName.Text", .Text_LayerOldName.Text)
            UniWriteINI(PutINI, Sekciia, "Text_LayerNewName.Text", .Text_LayerNewName.Text)
        End With
    End Sub

    Sub SubPoluchitNastroikiOknoParentLayer()
        ' If a stored string cannot be converted to the property's type, that assignment is
        ' skipped and the control keeps its current value.
        On Error Resume Next
        Dim PutINI As String, Sekciia As String
        'Задать путь к INI файлу
        PutINI = PutPapkaProfil & PutINIFileProgramm
        With FOknoParentLayer
            Sekciia = "FOknoParentLayer"
            .Option_FileAll.Checked = UniGetINI(PutINI, Sekciia, "Option_FileAll.Checked", CStr(.Option_FileAll.Checked))
            .Option_FileActiv.Checked = UniGetINI(PutINI, Sekciia, "Option_FileActiv.Checked", CStr(.Option_FileActiv.Checked))
            .Option_AllPage.Checked = UniGetINI(PutINI, Sekciia, "Option_AllPage.Checked", CStr(.Option_AllPage.Checked))
            .Option_ViborPage.Checked = UniGetINI(PutINI, Sekciia, "Option_ViborPage.Checked", CStr(.Option_ViborPage.Checked))
            .Text_ViborPage.Text = UniGetINI(PutINI, Sekciia, "Text_ViborPage.Text", .Text_ViborPage.Text)
            .Option_VidimostON.Checked = UniGetINI(PutINI, Sekciia, "Option_VidimostON.Checked", CStr(.Option_VidimostON.Checked))
            .Option_VidimostOFF.Checked = UniGetINI(PutINI, Sekciia, "Option_VidimostOFF.Checked", CStr(.Option_VidimostOFF.Checked))
            .Option_ZablokON.Checked = UniGetINI(PutINI, Sekciia, "Option_ZablokON.Checked", CStr(.Option_ZablokON.Checked))
            .Option_ZablokOFF.Checked = UniGetINI(PutINI, Sekciia, "Option_ZablokOFF.Checked", CStr(.Option_ZablokOFF.Checked))
            .Option_LayerDelete.Checked = UniGetINI(PutINI, Sekciia, "Option_LayerDelete.Checked", CStr(.Option_LayerDelete.Checked))
            .Option_LayerPereimenovat.Checked = UniGetINI(PutINI, Sekciia, "Option_LayerPereimenovat.Checked", CStr(.Option_LayerPereimenovat.Checked))
            ' The stored CheckState string is implicitly converted back to the enum. A value that
            ' does not convert leaves the state unchanged because of Resume Next.
            .Check_LayerALL.CheckState = UniGetINI(PutINI, Sekciia, "Check_LayerALL.CheckState", CStr(.Check_LayerALL.CheckState))
            .Text_LayerName.Text = UniGetINI(PutINI, Sekciia, "Text_LayerName.Text", .Text_LayerName.Text)
            .Text_LayerOldName.Text = UniGetINI(PutINI, Sekciia, "Text_LayerOldName.Text", .Text_LayerOldName.Text)
            ' Text fields are assigned the stored string directly, so no conversion can fail here.
            .Text_LayerNewName.Text = UniGetINI(PutINI, Sekciia, "Text_LayerNewName.Text", .Text_LayerNewName.Text)
        End With
    End Sub
End Module
