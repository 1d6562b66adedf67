Module FOknoParentExportModulINI

    ' Сохранение настроек формы

    Public Sub SubSohranitNastroikiOknoParentExport()

        On Error Resume Next

        Dim ПутьНастройки As String = PutPapkaProfil + ProfilOknoParentExportIniПуть
        Dim ПутьСтруктура As String = ProfilOknoParentExportIniПутьСтруктура

        If UnicodeNaitiFail(ПутьНастройки) = False Then

            UnicodeSozdatFile(ПутьНастройки)

        End If

        With FOknoParentExport

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportFileAllПутьИмя, .Option_FileAll.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportFileActivПутьИмя, .Option_FileActiv.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportAllPageПутьИмя, .Option_AllPage.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportViborPageПутьИмя, .Option_ViborPage.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportViborPageStringПутьИмя, .Text_ViborPage.Text)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportBMPПутьИмя, .Option_ExportBMP.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportJPEGПутьИмя, .Option_ExportJPEG.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportWMFПутьИмя, .Option_ExportWMF.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportWMFПутьИмя, .Option_ExportWMF.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportEMFПутьИмя, .Option_ExportEMF.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportEPSПутьИмя, .Option_ExportEPS.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportPNGПутьИмя, .Option_ExportPNG.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportGIFПутьИмя, .Option_ExportGIF.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportTIFFПутьИмя, .Option_ExportTIFF.Checked)

            UniWriteINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportKachestvoСлайдПутьИмя, .Slider_KachestvoExport.Value)

        End With

    End Sub

    ' Получение настроек формы

    Public Sub SubPoluchitNastroikiOknoParentExport()

        On Error Resume Next

        Dim ПутьНастройки As String = PutPapkaProfil + ProfilOknoParentExportIniПуть
        Dim ПутьСтруктура As String = ProfilOknoParentExportIniПутьСтруктура

        With FOknoParentExport

            .Option_FileAll.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportFileAllПутьИмя, .Option_FileAll.Checked)

            .Option_FileActiv.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportFileActivПутьИмя, .Option_FileActiv.Checked)

            .Option_AllPage.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportAllPageПутьИмя, .Option_AllPage.Checked)

            .Option_ViborPage.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportViborPageПутьИмя, .Option_ViborPage.Checked)

            .Text_ViborPage.Text = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportViborPageStringПутьИмя, .Text_ViborPage.Text)

            .Option_ExportBMP.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportBMPПутьИмя, .Option_ExportBMP.Checked)

            .Option_ExportJPEG.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportJPEGПутьИмя, .Option_ExportJPEG.Checked)

            .Option_ExportWMF.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportWMFПутьИмя, .Option_ExportWMF.Checked)

            .Option_ExportEMF.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportEMFПутьИмя, .Option_ExportEMF.Checked)

            .Option_ExportEPS.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportEPSПутьИмя, .Option_ExportEPS.Checked)

            .Option_ExportPNG.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportPNGПутьИмя, .Option_ExportPNG.Checked)

            .Option_ExportGIF.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportGIFПутьИмя, .Option_ExportGIF.Checked)

            .Option_ExportTIFF.Checked = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportExportTIFFПутьИмя, .Option_ExportTIFF.Checked)

            .Slider_KachestvoExport.Value = UniGetINI(ПутьНастройки, ПутьСтруктура, ProfilOknoParentExportKachestvoСлайдПутьИмя, .Slider_KachestvoExport.Value)

        End With

    End Sub
End Module
