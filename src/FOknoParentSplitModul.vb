Option Compare Text

Module FOknoParentSplitModul

    ''' <summary>
    ''' Set True once any part file has been written in the run; it is handed to SubKonecJob
    ''' together with the last written name.
    ''' </summary>
    Private ProverkaSaveSplit As Boolean
    Private NameSaveNewFile As String

    Public Sub SubStartSplit()

        On Error Resume Next

        SubGetParamSaveAs()
        ' Reset before each run so that an earlier run's success does not carry over.
        ProverkaSaveSplit = False
        ' SubSplit, which takes a file name and its full path, is passed to SubJobFaili as the
        ' work to do.
        SubJobFaili(FOknoParentSplit.Option_FileAll.Checked, AddressOf SubSplit)
        SubKonecJob(ProverkaSaveSplit, NameSaveNewFile, FOknoNumberPDF.MSG0028.Text, FOknoNumberPDF.MSG0027.Text)

    End Sub

    Private Sub SubSplit(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String)

        On Error Resume Next

        ' The document is loaded only to count its pages and test them for blankness. The parts
        ' are cut later from the file on disk by ExtractFilePagesEx, so the loaded copy is removed
        ' before extraction starts.
        Dim readFile As Integer = PDFLib.LoadFromFile(PDFPolniiPutFail, Password)
        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000140 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        Dim CountPostraniy As Integer = PDFLib.PageCount
        FOknoNumberPDF.ProgressBar.Maximum = CountPostraniy
        FOknoNumberPDF.ProgressBar.Visible = True
        Dim Chasti As New List(Of String)
        Dim Chast As String = ""
        With FOknoParentSplit
            ' Nomer chasti v imeni, kogda v faile mnogo stranic, inache nomer stranici
            Dim NomerChasti As Boolean = .Option_SplitPustoiPage.Checked Or (.Check_SplitOneFile.Checked And .Option_SplitOtdelnoPage.Checked = False)
            Call SubPolusitStrokuNomerovTolkoStranici(.Text_ViborPage.Text)
            For idx As Integer = 1 To CountPostraniy
                If PrervatProverka() = True Then Exit For
                FOknoNumberPDF.ProgressBar.Value = idx
                If .Option_ViborPage.Checked = True And FunctionGetTolkoStranici(idx) = False Then Continue For
                ' Blank pages only act as separators and go into no part; a run of blank pages
                ' yields no empty part, because Chast is pushed only when it is non-empty.
                If .Option_SplitPustoiPage.Checked = True Then
                    If FunctionPustoiPage(idx) = False Then
                        Chast = Chast & "," & idx
                    ElseIf Chast <> "" Then
                        Chasti.Add(Chast)
                        Chast = ""
                    End If
                ' Without Option_SplitOtdelnoPage, a page passes when its oddness equals
                ' Option_SplitNeChetniePage. Page 3 (3 Mod 2 = 1) is taken when that option is
                ' checked, and page 4 when it is not.
                ElseIf .Option_SplitOtdelnoPage.Checked = True Or (idx Mod 2 = 1) = .Option_SplitNeChetniePage.Checked Then
                    ' When NomerChasti holds, all passing pages gather into one part and so into
                    ' one file; otherwise each page becomes its own part.
                    If NomerChasti = True Then Chast = Chast & "," & idx Else Chasti.Add(CStr(idx))
                End If
            Next
            If Chast <> "" Then Chasti.Add(Chast)
            PDFLib.RemoveDocument(readFile)
            ' Stopping is checked only after the document is removed, so an aborted run leaves
            ' nothing loaded and writes no part files.
            If PrervatProverka() = True Then Exit Sub

            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            Dim SaveFileName As String
            For n As Integer = 1 To Chasti.Count
                If NomerChasti = True Then
                    ' Parts are numbered from 1 in the file names, e.g. report_2 for the second
                    ' part; without NomerChasti the page number is used instead, as in report_7.
                    SaveFileName = FunctionPutSave(PDFNameFile, PDFPolniiPutFail, System.IO.Path.GetFileNameWithoutExtension(PDFNameFile) & "_" & n, False)
                Else
                    SaveFileName = FunctionPutSave(PDFNameFile, PDFPolniiPutFail, System.IO.Path.GetFileNameWithoutExtension(PDFNameFile) & "_" & Chasti(n - 1), False)
                End If
                ' The leading comma of each part is trimmed off to give a range list such as
                ' "4,5,6". A failed extraction leaves the success flag and the last name
                ' untouched.
                If PDFLib.ExtractFilePagesEx(PDFPolniiPutFail, Password, SaveFileName, Chasti(n - 1).Trim(","c), 0) = 0 Then Continue For
                NameSaveNewFile = SaveFileName
                ProverkaSaveSplit = True
            Next
        End With

    End Sub

    ' Pustaia stranica: dolia ne belih tochek ne bolshe Text_ProcentPicselPage %
    Private Function FunctionPustoiPage(ByVal Page As Integer) As Boolean

        On Error Resume Next

        ' One fixed temporary file name is reused for every page tested and is overwritten on each
        ' render.
        Dim PutPNG As String = System.IO.Path.GetTempPath() & "NumberPDF_Split.png"
        Dim Porog As Integer = 250
        ' A pixel counts as non-white when any channel is below the threshold. Lowering it to 200
        ' for scans lets light grey count as white: (230,230,230) is non-white at 250 but white at
        ' 200.
        If FOknoParentSplit.Check_SplitScanPustoiPage.Checked = True Then Porog = 200
        PDFLib.RenderPageToFile(FOknoParentSplit.Slider_KachestvoPicselPage.Value, Page, 5, PutPNG)
        Dim Kartinka As New Bitmap(PutPNG)
        Dim W As Integer = Kartinka.Width
        Dim H As Integer = Kartinka.Height
        Dim NeBelie As Integer = 0
        For x As Integer = 0 To W - 1
            For y As Integer = 0 To H - 1
                Dim Cvet As Color = Kartinka.GetPixel(x, y)
                If Cvet.R < Porog Or Cvet.G < Porog Or Cvet.B < Porog Then NeBelie += 1
            Next
        Next
        ' GDI+ keeps the image file open while the Bitmap lives, so the Bitmap is disposed before
        ' the temporary file is deleted.
        Kartinka.Dispose()
        UnicodeDeleteFile(PutPNG)
        ' Example: a 1000×1400 render with 7000 non-white pixels gives 0.5 %, so the page counts
        ' as blank when Text_ProcentPicselPage holds 0.5 or more.
        Return NeBelie * 100.0 / (W * H) <= CDbl_Text(FOknoParentSplit.Text_ProcentPicselPage.Text)

    End Function

End Module
