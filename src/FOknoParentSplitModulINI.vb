''' <summary>
''' Saves the split window's option controls to a per-profile INI file and restores them. The save
''' routine writes each radio button, check box, text box and slider under one section with a fixed
''' key. The load routine reads the same keys back in the same order, so a key added or renamed in
''' one routine must be mirrored in the other. Both use FOknoParentSplit and the PutPapkaProfil
''' folder path.
''' </summary>
Module FOknoParentSplitModulINI
    Public Sub SubSohranitNastroikiOknoParentSplit()
        ' If a write fails, it is skipped and the next one still runs, so a partial save is
        ' possible and no error reaches the caller.
        On Error Resume Next

        Dim putfile As String
        Dim Sekciia As String

        putfile = PutPapkaProfil & c3("ƢȒȋƕƕǢȏŊŇŕŎȌŒŌŎŋŔŕȅŋȍŉŌŉŔŗȌûǪŔŊŘŉŉĩáĕœŇŋſƣƕȏŋŔŸƽƷƥƣƽƦǯĭĩũŇ", 1)
        Sekciia = "ف٧ٻ٧٘ټ١٧ٻ"

        ' The file is created here only when it is absent. The load routine never creates it.
        If UnicodeNaitiFail(putfile) = False Then UnicodeSozdatFile(putfile)

        With FOknoParentSplit
            ' Booleans are stored as their CStr text. The load routine turns them back into
            ' Boolean by implicit conversion.
            UniWriteINI(putfile, Sekciia, c3("ĦŉŇƽűŕűŉƿĮțƅƇƳŉŌ", 3), CStr(.Option_FileAll.Checked))
            UniWriteINI(putfile, Sekciia, c3("ĦŉŇƽŸƣŇŐŉűŦţŃļŉŝ", 4), CStr(.Option_FileActiv.Checked))

            UniWriteINI(putfile, Sekciia, c3("áƁŊƌŃŃŃƎŇƀţſƆƁƎŊſŒ", 5), CStr(.Option_AllPage.Checked))
            UniWriteINI(putfile, Sekciia, c3("šƣõűŗŉśũŃũŌűŦĹŚŇ", 6), CStr(.Option_ViborPage.Checked))
            ' Text box contents are written as they are, with no checking or conversion.
            UniWriteINI(putfile, Sekciia, c3("ƢưſƣƯƽſƣĩƶŤſſŇĺŒŃŊŕſŋƺǴƻưũ", 7), .Text_ViborPage.Text)
            '
            UniWriteINI(putfile, Sekciia, "⾀⾠⾥⾻⾼⾺⾆⾦⾻⾱⾭⾕⾯⾸⾸⾲⾱⾏⾱⾃⾄⾁", CStr(.Option_SplitOtdelnoPage.Checked))
            UniWriteINI(putfile, Sekciia, c3("೬಴ಯ೬Nಥ೯ಶ೫ಬಚ೬ೠ೴ೢ೬ೡ೴ಯಲ೯಩೧ೣ೥ಣ೧ೢ೬ಥ೥ಲ೮೭಴ರMಥಪಯ೧ಶ಴ೞA", 8), CStr(.Option_SplitNeChetniePage.Checked))
            UniWriteINI(putfile, Sekciia, "줣줝줚줆줟줟줡줃줘줜줂줴줐줜줎줕줕줘줮줞짧짤", CStr(.Option_SplitChetniePage.Checked))
            '
            UniWriteINI(putfile, Sekciia, c3("೬಴ಯ೬Pಶ಴ೡDಮ೯ರRರರOಣ೯C", 11), CStr(.Option_SplitPustoiPage.Checked))
            ' CStr on a CheckState gives the enum's number (0, 1 or 2), not its name.
            UniWriteINI(putfile, Sekciia, c3("T಄ಏಌJಖಏ಄ಞಗಏಌ಄Iಂಉಀಒ಄ವ಄ಉ಄಍ಈಇಎ಄ಊ಄ಎ", 16), CStr(.Check_SplitScanPustoiPage.CheckState))
            UniWriteINI(putfile, Sekciia, c3("T಄ಏಌJಖಏ಄ಞಗ಄Tಎಊ಄ಎಋ಄ಋಏಌ", 26), CStr(.Check_SplitOneFile.CheckState))
            '
            UniWriteINI(putfile, Sekciia, c3("0ǥũűŇūƱШBŨƱƣưŝŰƩŁŚŃŅA", 29), .Text_ProcentPicselPage.Text)
            UniWriteINI(putfile, Sekciia, c3("೬಴ಯಛಮ೭೵ಲೡ", 31), CStr(.Slider_KachestvoPicselPage.Value))

        End With

    End Sub

    Public Sub SubPoluchitNastroikiOknoParentSplit()
        ' A bad stored value raises an error on that one assignment. Examples are text that is not
        ' a Boolean, or a slider number outside Minimum..Maximum. The assignment is skipped and
        ' the control keeps its previous value.
        On Error Resume Next

        Dim putfile As String
        Dim Sekciia As String

        putfile = PutPapkaProfil & c3("ƢȒȋƕƕǢȏŊŇŕŎȌŒŌŎŋŔŕȅŋȍŉŌŉŔŗȌûǪŔŊŘŉŉĩáĕœŇŋſƣƕȏŋŔŸƽƷƥƣƽƦǯĭĩũŇ", 1)
        '
        Sekciia = "ف٧ٻ٧٘ټ١٧ٻ"

        With FOknoParentSplit
            ' Each read passes the control's current value as the last argument, which is the same
            ' text the save routine would write for it.
            .Option_FileAll.Checked = UniGetINI(putfile, Sekciia, c3("ĦŉŇƽűŕűŉƿĮțƅƇƳŉŌ", 3), CStr(.Option_FileAll.Checked))
            .Option_FileActiv.Checked = UniGetINI(putfile, Sekciia, c3("ĦŉŇƽŸƣŇŐŉűŦţŃļŉŝ", 4), CStr(.Option_FileActiv.Checked))

            .Option_AllPage.Checked = UniGetINI(putfile, Sekciia, c3("áƁŊƌŃŃŃƎŇƀţſƆƁƎŊſŒ", 5), CStr(.Option_AllPage.Checked))
            .Option_ViborPage.Checked = UniGetINI(putfile, Sekciia, c3("šƣõűŗŉśũŃũŌűŦĹŚŇ", 6), CStr(.Option_ViborPage.Checked))
            .Text_ViborPage.Text = UniGetINI(putfile, Sekciia, c3("ƢưſƣƯƽſƣĩƶŤſſŇĺŒŃŊŕſŋƺǴƻưũ", 7), .Text_ViborPage.Text)


            .Option_SplitOtdelnoPage.Checked = UniGetINI(putfile, Sekciia, "⾀⾠⾥⾻⾼⾺⾆⾦⾻⾱⾭⾕⾯⾸⾸⾲⾱⾏⾱⾃⾄⾁", CStr(.Option_SplitOtdelnoPage.Checked))
            .Option_SplitNeChetniePage.Checked = UniGetINI(putfile, Sekciia, c3("೬಴ಯ೬Nಥ೯ಶ೫ಬಚ೬ೠ೴ೢ೬ೡ೴ಯಲ೯಩೧ೣ೥ಣ೧ೢ೬ಥ೥ಲ೮೭಴ರMಥಪಯ೧ಶ಴ೞA", 8), CStr(.Option_SplitNeChetniePage.Checked))
            .Option_SplitChetniePage.Checked = UniGetINI(putfile, Sekciia, "줣줝줚줆줟줟줡줃줘줜줂줴줐줜줎줕줕줘줮줞짧짤", CStr(.Option_SplitChetniePage.Checked))


            .Option_SplitPustoiPage.Checked = UniGetINI(putfile, Sekciia, c3("೬಴ಯ೬Pಶ಴ೡDಮ೯ರRರರOಣ೯C", 11), CStr(.Option_SplitPustoiPage.Checked))
            .Check_SplitScanPustoiPage.CheckState = UniGetINI(putfile, Sekciia, c3("T಄ಏಌJಖಏ಄ಞಗಏಌ಄Iಂಉಀಒ಄ವ಄ಉ಄಍ಈಇಎ಄ಊ಄ಎ", 16), CStr(.Check_SplitScanPustoiPage.CheckState))
            .Check_SplitOneFile.CheckState = UniGetINI(putfile, Sekciia, c3("T಄ಏಌJಖಏ಄ಞಗ಄Tಎಊ಄ಎಋ಄ಋಏಌ", 26), CStr(.Check_SplitOneFile.CheckState))

            .Text_ProcentPicselPage.Text = UniGetINI(putfile, Sekciia, c3("0ǥũűŇūƱШBŨƱƣưŝŰƩŁŚŃŅA", 29), .Text_ProcentPicselPage.Text)
            ' The stored text is converted back to an integer only when it is assigned to Value.
            .Slider_KachestvoPicselPage.Value = UniGetINI(putfile, Sekciia, c3("೬಴ಯಛಮ೭೵ಲೡ", 31), CStr(.Slider_KachestvoPicselPage.Value))
        End With

    End Sub

End Module
