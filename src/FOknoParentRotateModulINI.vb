' Saves and restores the FOknoParentRotate window's option states and page text in one section of
' an INI file under the profile folder. The save routine creates the file if it is absent, then
' writes each control's value as a string. The load routine reads each key back and passes the
' control's current value as the default. Both routines must use the same path, section and key
' names, or saved values will not be found.
Option Explicit On
Option Strict On


Module FOknoParentRotateModulINI
    Public Sub SubSohranitNastroikiOknoParentRotate()

        ' Any failing write is skipped and the remaining keys are still attempted.
        On Error Resume Next


        Dim PutIniLocal As String
        PutIniLocal = PutPapkaProfil & "⇨⇳⇙⇅⇕⇫⇕⇏⇝⇉⇛↑↩↯↫"

        Dim NameSectionLocal As String = "Настройки окна 'FOknoParentRotate'"


        ' The file is created before any write so that UniWriteINI has a file to write into.
        If Not UnicodeNaitiFail(PutIniLocal) Then
            UnicodeSozdatFile(PutIniLocal)
        End If


        With FOknoParentRotate


            ' CStr of a Boolean gives "True" or "False", which CBool in the load routine turns
            ' back into a Boolean.
            UniWriteINI(PutIniLocal, NameSectionLocal, "SheetPagePointFileAll", CStr(.Option_FileAll.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "SheetPagePointFileActiv", CStr(.Option_FileActiv.Checked))

            UniWriteINI(PutIniLocal, NameSectionLocal, "SheetPagePointAllPage", CStr(.Option_AllPage.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "SheetPagePointViborPage", CStr(.Option_ViborPage.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "SheetPagePointPage", .Text_ViborPage.Text)

            ' The load routine reads this key back using the identical string.
            UniWriteINI(PutIniLocal, NameSectionLocal, "⾰ばふにぬなぐちとつせづみねべに〽〧〡", CStr(.Option_UgolRotate270.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Ugol180gradus", CStr(.Option_UgolRotate180.Checked))
            UniWriteINI(PutIniLocal, NameSectionLocal, "Ugol90gradus", CStr(.Option_UgolRotate90.Checked))

        End With


    End Sub

    Public Sub SubPoluchitNastroikiOknoParentRotate()

        ' If CBool cannot parse a stored value, that assignment is skipped and the control keeps
        ' its current state.
        On Error Resume Next


        Dim PutIniLocal As String
        PutIniLocal = PutPapkaProfil & "⇨⇳⇙⇅⇕⇫⇕⇏⇝⇉⇛↑↩↯↫"

        Dim NameSectionLocal As String = "Настройки окна 'FOknoParentRotate'"


        With FOknoParentRotate


            ' Each control's current value is the default, so a missing key leaves the control as
            ' it is.
            .Option_FileAll.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "SheetPagePointFileAll", CStr(.Option_FileAll.Checked)))
            .Option_FileActiv.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "SheetPagePointFileActiv", CStr(.Option_FileActiv.Checked)))

            .Option_AllPage.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "SheetPagePointAllPage", CStr(.Option_AllPage.Checked)))
            .Option_ViborPage.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "SheetPagePointViborPage", CStr(.Option_ViborPage.Checked)))
            ' The page text is stored and restored as raw text, with no check that it is valid.
            .Text_ViborPage.Text = UniGetINI(PutIniLocal, NameSectionLocal, "SheetPagePointPage", .Text_ViborPage.Text)

            .Option_UgolRotate270.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "⾰ばふにぬなぐちとつせづみねべに〽〧〡", CStr(.Option_UgolRotate270.Checked)))
            .Option_UgolRotate180.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Ugol180gradus", CStr(.Option_UgolRotate180.Checked)))
            .Option_UgolRotate90.Checked = CBool(UniGetINI(PutIniLocal, NameSectionLocal, "Ugol90gradus", CStr(.Option_UgolRotate90.Checked)))


        End With


    End Sub

End Module
