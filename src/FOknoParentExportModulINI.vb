''' <summary>
''' Saves and restores the export window's state (file scope, page choice and page text, image
''' format options and quality slider) in one section of an INI file in the profile folder. The save
''' sub creates the file if it is absent, then writes one key per control. The load sub reads the
''' same keys back into the same controls. Both run under On Error Resume Next, so a failing
''' statement is skipped and the rest still run.
''' </summary>
Module FOknoParentExportModulINI

    ' Сохранение настроек формы

    Public Sub SubSohranitNastroikiOknoParentExport()

        ' Any error skips only the statement that failed, and this sub never raises to its caller.
        On Error Resume Next

        ' The load sub builds the path and section the same way, so both must change together.
        Dim PutIniLocal As String = PutPapkaProfil + ProfilOknoParentExportIni
        Dim NameSectionLocal As String = ProfilOknoParentExportSekcia

        ' An existing file is reused rather than recreated.
        If UnicodeNaitiFail(PutIniLocal) = False Then

            UnicodeSozdatFile(PutIniLocal)

        End If

        With FOknoParentExport

            ' Each control has its own key, and this list must match the load sub key for key. A
            ' key written here but never read leaves the control at its form default after a
            ' restart.
            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportFileAll, .Option_FileAll.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportFileActiv, .Option_FileActiv.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportAllPage, .Option_AllPage.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportViborPage, .Option_ViborPage.Checked)

            ' The page text is stored as it was typed, with no check here on its format.
            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportViborPageString, .Text_ViborPage.Text)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportBMP, .Option_ExportBMP.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportJPEG, .Option_ExportJPEG.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportWMF, .Option_ExportWMF.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportEMF, .Option_ExportEMF.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportEPS, .Option_ExportEPS.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportPNG, .Option_ExportPNG.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportGIF, .Option_ExportGIF.Checked)

            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportTIFF, .Option_ExportTIFF.Checked)

            ' The slider's numeric value is written, not a checkbox state.
            UniWriteINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportKachestvo, .Slider_KachestvoExport.Value)

        End With

    End Sub

    ' Получение настроек формы

    Public Sub SubPoluchitNastroikiOknoParentExport()

        ' If one value cannot be read or assigned, only that control is skipped and the others
        ' still load.
        On Error Resume Next

        Dim PutIniLocal As String = PutPapkaProfil + ProfilOknoParentExportIni
        Dim NameSectionLocal As String = ProfilOknoParentExportSekcia

        ' Unlike the save sub, this does not check whether the file exists first.
        With FOknoParentExport

            ' Each call passes the control's current value along with the key.
            .Option_FileAll.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportFileAll, .Option_FileAll.Checked)

            .Option_FileActiv.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportFileActiv, .Option_FileActiv.Checked)

            .Option_AllPage.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportAllPage, .Option_AllPage.Checked)

            .Option_ViborPage.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportViborPage, .Option_ViborPage.Checked)

            .Text_ViborPage.Text = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportViborPageString, .Text_ViborPage.Text)

            .Option_ExportBMP.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportBMP, .Option_ExportBMP.Checked)

            .Option_ExportJPEG.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportJPEG, .Option_ExportJPEG.Checked)

            .Option_ExportWMF.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportWMF, .Option_ExportWMF.Checked)

            .Option_ExportEMF.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportEMF, .Option_ExportEMF.Checked)

            .Option_ExportEPS.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportEPS, .Option_ExportEPS.Checked)

            .Option_ExportPNG.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportPNG, .Option_ExportPNG.Checked)

            .Option_ExportGIF.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportGIF, .Option_ExportGIF.Checked)

            .Option_ExportTIFF.Checked = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportExportTIFF, .Option_ExportTIFF.Checked)

            ' The value read is assigned to the slider by implicit conversion. If that conversion
            ' or the assignment fails, the slider keeps its current value.
            .Slider_KachestvoExport.Value = UniGetINI(PutIniLocal, NameSectionLocal, ProfilOknoParentExportKachestvo, .Slider_KachestvoExport.Value)

        End With

    End Sub
End Module
