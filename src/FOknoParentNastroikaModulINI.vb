''' <summary>
''' Keeps the settings window's checkbox states and the size of the FOknoNumberPDF window in one INI
''' section, whose path and section name come from PutPapkaSaveOpenINI and kdmINI. The two save
''' routines write values under fixed keys, and the load routine reads the same keys back into the
''' controls. A key renamed in one routine must be renamed in the other, or the saved value will
''' never be found. Each routine runs under On Error Resume Next, so a failing write or conversion
''' skips that one line and the rest still run.
''' </summary>
Module FOknoParentNastroikaModulINI

    ''' <summary>
    ''' Writes every checkbox state and reports success as Err.Number being zero at the end. Because
    ''' errors resume, any failed write that left an error set makes the result False.
    ''' </summary>
    Function SubSohranitNastroikiOknoParentNastroika() As Boolean
        On Error Resume Next

        Dim FileINI$ = PutPapkaSaveOpenINI & kdmINI.FileINI

        Dim NameSekcii$ = kdmINI.NameSekciiNastroiki
        'Create file if not exist
        If UnicodeNaitiFail(FileINI) = False Then
            UnicodeSozdatFile(FileINI)
        End If

        With FOknoParentNastroika
            'OknoParentNastroika
            UniWriteINI(FileINI, NameSekcii, "Check_ShowMsgOpenFolder_CheckState", CStr(.Check_ShowMsgOpenFolder.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_ShowMsgJob_CheckState", CStr(.Check_ShowMsgJob.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_NumberOknoProsmotr_CheckState", CStr(.Check_NumberOknoProsmotr.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_IgnorDublicatNameFile_CheckState", CStr(.Check_IgnorDublicatNameFile.CheckState))
            UniWriteINI(FileINI, NameSekcii, "⟉⟣⟩⟮⟥⟁⟿⟣⟿⟲⟸⟼⟬⟶⟻⟰⟻", CStr(.Check_Normalizacia.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_SaveKoordinatiFOknoNumberPDF_CheckState", CStr(.Check_SaveKoordinatiFOknoNumberPDF.CheckState))
            UniWriteINI(FileINI, NameSekcii, "憮憆憊憓憚憡憒憂憐憽憘憗憋憞憒憒憜憊憖扏扪扬扬扔扷扩扴扥扦找批", CStr(.Check_SaveKoordinatiOknoProsmotr.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_ProverkaObnovlenia_CheckState", CStr(.Check_ProverkaObnovlenia.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_DeystvieZamenaFont_CheckState", CStr(.Check_DeystvieZamenaFont.CheckState))
            UniWriteINI(FileINI, NameSekcii, "Check_DeystvieTransformFile_CheckState", CStr(.Check_DeystvieTransformFile.CheckState))

        End With
        Return Err.Number = 0

    End Function

    ''' <summary>
    ''' Writes the current Width and Height of FOknoNumberPDF whether or not the save-size checkbox
    ''' is ticked. Loading decides whether they are applied.
    ''' </summary>
    Sub SubSohranitNastroikiOknoXYForm()
        On Error Resume Next

        Dim FileINI$ = PutPapkaSaveOpenINI & kdmINI.FileINI

        Dim NameSekcii$ = kdmINI.NameSekciiNastroiki
        'Create file if not exist
        If UnicodeNaitiFail(FileINI) = False Then
            UnicodeSozdatFile(FileINI)
        End If

        With FOknoNumberPDF
            UniWriteINI(FileINI, NameSekcii, "FOknoNumberPDF_Width", CStr(.Width))
            UniWriteINI(FileINI, NameSekcii, "FOknoNumberPDF_Height", CStr(.Height))
        End With

    End Sub
    ''' <summary>
    ''' Restores the settings written by the two save routines.
    ''' </summary>
    Sub SubPoluchitNastroikiOknoParentNastroika()
        On Error Resume Next

        Dim FileINI$ = PutPapkaSaveOpenINI & kdmINI.FileINI
        Dim NameSekcii$ = kdmINI.NameSekciiNastroiki
        With FOknoParentNastroika
            ' The control's current state is passed as the default, so a missing key leaves that
            ' checkbox unchanged. For example, if a checkbox is Checked and its key is absent, the
            ' default "1" is returned and it stays Checked.
            .Check_ShowMsgOpenFolder.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_ShowMsgOpenFolder_CheckState", CStr(.Check_ShowMsgOpenFolder.CheckState)))
            .Check_ShowMsgJob.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_ShowMsgJob_CheckState", CStr(.Check_ShowMsgJob.CheckState)))
            .Check_NumberOknoProsmotr.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_NumberOknoProsmotr_CheckState", CStr(.Check_NumberOknoProsmotr.CheckState)))
            .Check_IgnorDublicatNameFile.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_IgnorDublicatNameFile_CheckState", CStr(.Check_IgnorDublicatNameFile.CheckState)))
            .Check_Normalizacia.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "⟉⟣⟩⟮⟥⟁⟿⟣⟿⟲⟸⟼⟬⟶⟻⟰⟻", CStr(.Check_Normalizacia.CheckState)))
            .Check_SaveKoordinatiFOknoNumberPDF.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_SaveKoordinatiFOknoNumberPDF_CheckState", CStr(.Check_SaveKoordinatiFOknoNumberPDF.CheckState)))
            .Check_SaveKoordinatiOknoProsmotr.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "憮憆憊憓憚憡憒憂憐憽憘憗憋憞憒憒憜憊憖扏扪扬扬扔扷扩扴扥扦找批", CStr(.Check_SaveKoordinatiOknoProsmotr.CheckState)))
            .Check_ProverkaObnovlenia.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_ProverkaObnovlenia_CheckState", CStr(.Check_ProverkaObnovlenia.CheckState)))
            .Check_DeystvieZamenaFont.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_DeystvieZamenaFont_CheckState", CStr(.Check_DeystvieZamenaFont.CheckState)))
            .Check_DeystvieTransformFile.CheckState = CInt(UniGetINI(FileINI, NameSekcii, "Check_DeystvieTransformFile_CheckState", CStr(.Check_DeystvieTransformFile.CheckState)))
        End With

        With FOknoNumberPDF
            ' This depends on Check_SaveKoordinatiFOknoNumberPDF having been loaded just above.
            ' Moving this block earlier would test the state it had before loading.
            If FOknoParentNastroika.Check_SaveKoordinatiFOknoNumberPDF.CheckState = CheckState.Checked Then
                .Width = CInt(UniGetINI(FileINI, NameSekcii, "FOknoNumberPDF_Width", "ꞽꞿꞹꞺ"))
                .Height = CInt(UniGetINI(FileINI, NameSekcii, "FOknoNumberPDF_Height", "锺锳锴"))
            End If
        End With

    End Sub

End Module
