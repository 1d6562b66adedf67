Option Explicit On
Option Strict On

Module FOknoNumberPDFModulINI

    ''' <summary>
    ''' Writes the five save-location options, both folder boxes and two check boxes to
    ''' FOknoNumberPDF.ini in section FOknoNumberPDF. Booleans are stored as the text CStr gives,
    ''' True or False. The file name is appended to PutPapkaProfil with no separator in between.
    ''' </summary>
    Public Sub SubSohranitNastroikiOknoNumberPDF()

        On Error Resume Next

        Dim PutIniLocal As String = PutPapkaProfil & "FOknoNumberPDF.ini"
        Dim NameSectionLocal As String = "FOknoNumberPDF"

        ' The file is created first when it is missing, before any key is written.
        If Not UnicodeNaitiFail(PutIniLocal) Then
            UnicodeSozdatFile(PutIniLocal)
        End If

        With FOknoNumberPDF
            UniWriteINI(PutIniLocal, NameSectionLocal, "Option_SaveVozle", CStr(.Option_SaveVozle.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Option_SaveFolder", CStr(.Option_SaveFolder.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Option_SaveSubFolder", CStr(.Option_SaveSubFolder.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Option_SaveZamenitFile", CStr(.Option_SaveZamenitFile.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Option_SaveSubFolderNameFile", CStr(.Option_SaveSubFolderNameFile.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Text_FolderSaveKuda", .Text_FolderSaveKuda.Text)
            UniWriteINI(PutIniLocal, NameSectionLocal, "Text_SubFolderSaveKuda", .Text_SubFolderSaveKuda.Text)
            UniWriteINI(PutIniLocal, NameSectionLocal, "Check_VlozeniiPapki", CStr(.Check_VlozeniiPapki.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Check_OpenFolderPosle", CStr(.Check_OpenFolderPosle.Checked))
        End With

    End Sub

    ''' <summary>
    ''' Each key is read with the control's current value as the default, so a missing key leaves
    ''' that control as it is. If a stored value is not a valid boolean, CBool raises, On Error
    ''' Resume Next skips that one assignment, and the rest still load.
    ''' </summary>
    Public Sub SubPoluchitNastroikiOknoNumberPDF()

        On Error Resume Next

        Dim PutIniLocal As String = PutPapkaProfil & "FOknoNumberPDF.ini"
        Dim NameSectionLocal As String = "FOknoNumberPDF"

        With FOknoNumberPDF
            .Option_SaveVozle.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Option_SaveVozle", CStr(.Option_SaveVozle.Checked)))
            .Option_SaveFolder.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Option_SaveFolder", CStr(.Option_SaveFolder.Checked)))
            .Option_SaveSubFolder.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Option_SaveSubFolder", CStr(.Option_SaveSubFolder.Checked)))
            .Option_SaveZamenitFile.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Option_SaveZamenitFile", CStr(.Option_SaveZamenitFile.Checked)))
            .Option_SaveSubFolderNameFile.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Option_SaveSubFolderNameFile", CStr(.Option_SaveSubFolderNameFile.Checked)))
            .Text_FolderSaveKuda.Text = UniGetINI(PutIniLocal, NameSectionLocal, "Text_FolderSaveKuda", .Text_FolderSaveKuda.Text)
            .Text_SubFolderSaveKuda.Text = UniGetINI(PutIniLocal, NameSectionLocal, "Text_SubFolderSaveKuda", .Text_SubFolderSaveKuda.Text)
            .Check_VlozeniiPapki.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Check_VlozeniiPapki", CStr(.Check_VlozeniiPapki.Checked)))
            .Check_OpenFolderPosle.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Check_OpenFolderPosle", CStr(.Check_OpenFolderPosle.Checked)))
            ' Runs after all nine values are restored, so it works on the loaded options and
            ' folder texts.
            .SubSaveKuda()
        End With

    End Sub

End Module
