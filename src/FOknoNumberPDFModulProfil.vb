' Keeps named settings profiles for the FOknoNumberPDF form. Profile names live in the form's
' combo box and are stored as numbered keys in one section of an INI file under
' PutPapkaSaveOpenINI, and the last chosen name is stored under the key ProfilNew. Each profile's
' settings sit in a folder of its own: SubSaveProfil writes them through ten save routines and
' SubGetProfil reads them through ten matching routines, stepping the form's progress bar after
' each one. Option Compare Text makes the = and <> string tests here case-insensitive, and every
' method uses On Error Resume Next, so a failing step is skipped without notice.
Option Compare Text

Module FOknoNumberPDFModulProfil

    ''' <summary>
    ''' Set to False only while SubAddProfil adds and selects a new name, then set back to True.
    ''' </summary>
    Public MoznoIzmenitProfil As Boolean = True
    Public Sub SubSohranitINIProfilName()
        On Error Resume Next
        Dim PutFILE As String = PutPapkaSaveOpenINI & "㆜㆑ㆰㆬㆢㆬㆪㆋㆡㆺㆾ㇥ㆥㆣㆧ"
        ' The INI file is created first if it does not exist, so the write has a target.
        If UnicodeNaitiFail(PutFILE) = False Then UnicodeSozdatFile(PutFILE)
        ' An empty section name puts ProfilNew outside the section that holds the profile list.
        Dim SectionINI As String = ""
        Dim KeyINI As String = "ProfilNew"
        Dim ValueINI As String = FOknoNumberPDF.MnuProfilCombo.Text
        UniWriteINI(PutFILE, SectionINI, KeyINI, ValueINI)

    End Sub
    Public Sub SubPoluchitINIProfilName()
        On Error Resume Next
        Dim PutFILE As String = PutPapkaSaveOpenINI & "㆜㆑ㆰㆬㆢㆬㆪㆋㆡㆺㆾ㇥ㆥㆣㆧ"
        Dim SectionINI As String = ""
        Dim KeyINI As String = "ProfilNew"
        ' The default is "", so a missing file or key leaves the combo text empty.
        FOknoNumberPDF.MnuProfilCombo.Text = UniGetINI(PutFILE, SectionINI, KeyINI, "")
    End Sub

    Public Sub SubAddProfil()
        On Error Resume Next
        Dim OldName As String = ""
        Dim NewName As String = ""
        Dim NameSovpadenie As Boolean = False
        With FOknoNumberPDF
            OldName = .MnuProfilCombo.Text
' GoTo Metka1 re-enters the loop and prompts again, offering the name just typed as the default.
Metka1:
            Do
                NewName = InputBox(.MSG0002.Text, .MSG0001.Text, OldName)
                ' Cancel or an empty entry leaves without changing anything.
                If NewName = "" Then Exit Sub
                OldName = NewName
                ' Under Option Compare Text, "Work" matches an existing "work". Answering Yes sets
                ' NameSovpadenie, so the name is not added a second time but its settings are
                ' still saved over.
                For vIndex As Integer = 0 To .MnuProfilCombo.Items.Count - 1
                    If NewName = .MnuProfilCombo.Items(vIndex).ToString() Then
                        Dim Otvet As Object = MsgBox(.MSG0005.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo, NamePrograma)
                        If Otvet = MsgBoxResult.No Then GoTo Metka1
                        NameSovpadenie = True
                    End If
                Next
                ' A name that contains any of these characters is refused and the prompt repeats.
                ' vbBinaryCompare makes each test an exact character match.
                Dim ZapretBuq() As String = {"紣", "疼", "믆", "መ", "۲", "漹", "뮖", "ﶽ", "㌊"}
                Dim ZapastZapret As Boolean = False
                For BuqIndex As Integer = 0 To UBound(ZapretBuq)
                    If InStr(1, NewName, ZapretBuq(BuqIndex), vbBinaryCompare) > 0 Then ZapastZapret = True
                Next
                If ZapastZapret = True Then
                    MsgBox("For folder created profiles, prohibited characters cannot be used as follows: , " & " / " & vbNewLine & "  : * ? "" <> | ", MsgBoxStyle.Information, NamePrograma)
                Else
                    If Len(NewName) > 0 Then Exit Do
                End If
            Loop
            ' Only a new name is added and selected. The whole list is then written again as keys
            ' 0 to Count-1.
            If NameSovpadenie = False Then
                MoznoIzmenitProfil = False
                .MnuProfilCombo.Items.Add(NewName)
                .MnuProfilCombo.Text = NewName
                MoznoIzmenitProfil = True
                For stepvix As Integer = 0 To .MnuProfilCombo.Items.Count - 1
                    SubSohranitSpisokProfilIni(CStr(stepvix), .MnuProfilCombo.Items(stepvix).ToString())
                Next
            End If
            ' This runs for a new name and for an accepted duplicate, so Yes on a duplicate
            ' replaces that profile's folder.
            SubSaveProfil(NewName)
            MsgBox("␧␂", MsgBoxStyle.Information + MsgBoxStyle.SystemModal, NamePrograma)
        End With
    End Sub

    ''' <summary>
    ''' Removes the selected name after confirmation, then writes the remaining names again with
    ''' contiguous keys: from A, B, C, removing B leaves 0=A and 1=C. The profile's settings folder
    ''' is not touched.
    ''' </summary>
    Public Sub SubDeleteProfil()
        On Error Resume Next
        Dim OldName As String = ""
        Dim PutFILE As String = PutPapkaSaveOpenINI & "㆜㆑ㆰㆬㆢㆬㆪㆋㆡㆺㆾ㇥ㆥㆣㆧ"
        With FOknoNumberPDF
            Dim Otvet As Object = MsgBox(.MSG0004.Text, MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, NamePrograma)
            If Otvet = MsgBoxResult.No Then Exit Sub
            OldName = .MnuProfilCombo.Text
            If OldName = "" Then
                MsgBox(.MSG0003.Text, MsgBoxStyle.Critical, NamePrograma)
            Else
                Dim ComboIndex As Integer = 0
                ComboIndex = .MnuProfilCombo.SelectedIndex()
                .MnuProfilCombo.Items.RemoveAt(ComboIndex)
                ' The whole list section is cleared before the rewrite. Otherwise the highest old
                ' key would remain: deleting one of three names would leave key 2 holding a stale
                ' name.
                SubDeleteSectionINI(PutFILE, "ỆỢỿỹỀỮỽỴỂỡỻỳỿỻ")
                ' After the removal the first remaining name is selected.
                .MnuProfilCombo.SelectedIndex = 0
                .MnuProfilCombo.SelectedIndex = 0
                For vIndex As Integer = 0 To .MnuProfilCombo.Items.Count - 1
                    SubSohranitSpisokProfilIni(CStr(vIndex), .MnuProfilCombo.Items(vIndex).ToString())
                Next
                MsgBox("␧␂", MsgBoxStyle.Information + MsgBoxStyle.SystemModal, NamePrograma)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes one profile name under key NomerStroka in the list section, creating the INI file if
    ''' needed.
    ''' </summary>
    Public Sub SubSohranitSpisokProfilIni(NomerStroka As String, NameProfil As String)
        On Error Resume Next
        Dim PutFILE As String = PutPapkaSaveOpenINI & "㆜㆑ㆰㆬㆢㆬㆪㆋㆡㆺㆾ㇥ㆥㆣㆧ"
        If UnicodeNaitiFail(PutFILE) = False Then UnicodeSozdatFile(PutFILE)
        UniWriteINI(PutFILE, "ỆỢỿỹỀỮỽỴỂỡỻỳỿỻ", NomerStroka, NameProfil)
    End Sub
    Public Sub PoluchitSpisokProfilIni()
        On Error Resume Next
        Dim PutFILE As String = PutPapkaSaveOpenINI & "㆜㆑ㆰㆬㆢㆬㆪㆋㆡㆺㆾ㇥ㆥㆣㆧ"
        Dim vText As String = ""
        ' Scans keys 0 to 200, which is 201 slots, so a gap in the numbering does not end the
        ' scan. Names are appended to the combo without clearing it first.
        For vIndex As Integer = 0 To 200
            ' The sentinel default separates a missing key from a stored value. Empty values are
            ' skipped as well.
            vText = UniGetINI(PutFILE, "ỆỢỿỹỀỮỽỴỂỡỻỳỿỻ", CStr(vIndex), "佛")
            If (vText <> "佛") And (vText <> "") Then
                FOknoNumberPDF.MnuProfilCombo.Items.Add(vText)
            End If
        Next
    End Sub
    Public Sub SubSaveProfil(NameProfil As String)
        On Error Resume Next
        ' The shared PutPapkaProfil is set to this profile's folder, and any existing folder is
        ' deleted and created again empty, so no files from an earlier save remain.
        PutPapkaProfil = PutPapkaSaveOpenINI & "㋽㋲㋑㋋㋃㋏㋋㋴" & NameProfil
        If UnicodeNaitiPapku(PutPapkaProfil) = True Then UnicodeDeleteFolder(PutPapkaProfil)
        UnicodeSozdatFolder(PutPapkaProfil)
        With FOknoNumberPDF
            .ProgressBar.Minimum = 0
            ' The range 0 to 10 matches the ten save calls, and each call adds one step. DoEvents
            ' lets the form repaint between steps.
            .ProgressBar.Maximum = 10
            .ProgressBar.Value = 0
            .ProgressBar.Visible = True
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoNumberPDF()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentDelete()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentExport()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentLayer()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentMerge()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentNumber()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentRotate()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentScale()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubSohranitNastroikiOknoParentSplit()
            .ProgressBar.Value += 1
            Application.DoEvents()
            .ProgressBar.Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Points PutPapkaProfil at the named profile's folder and runs the ten read routines.
    ''' </summary>
    Public Sub SubGetProfil(NameProfil As String, NewStart As Boolean)
        On Error Resume Next
        PutPapkaProfil = PutPapkaSaveOpenINI & "㋽㋲㋑㋋㋃㋏㋋㋴" & NameProfil
        ' An empty name has its folder created and loading goes on. A named profile with no folder
        ' shows a message and stops before any setting is read.
        If UnicodeNaitiPapku(PutPapkaProfil) = False Then
            If NameProfil = "" Then
                UnicodeSozdatFolder(PutPapkaProfil)
            Else
                MsgBox("  Profile  is not exist" & NameProfil, MsgBoxStyle.Information + MsgBoxStyle.SystemModal, NamePrograma)
                Exit Sub
            End If
        End If
        With FOknoNumberPDF
            .ProgressBar.Visible = True
            ' When NewStart is False, the bar keeps its current range and value, and the ten steps
            ' continue from that value.
            If NewStart = True Then
                .ProgressBar.Minimum = 0
                .ProgressBar.Maximum = 10
                .ProgressBar.Value = 0
            End If
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoNumberPDF()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentDelete()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentExport()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentLayer()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentMerge()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentNumber()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentRotate()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentScale()
            .ProgressBar.Value += 1
            Application.DoEvents()
            SubPoluchitNastroikiOknoParentSplit()
            .ProgressBar.Value += 1
            Application.DoEvents()
            .ProgressBar.Visible = False
        End With
    End Sub

End Module
