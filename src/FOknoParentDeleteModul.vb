' Removes or keeps chosen pages in the PDF files listed in the main grid, for the current row or
' for every row, then saves each result and reports to the user. The target is either a folder
' picked by ParamSaveAs or a save dialog. SubStartDelete copies the form options into the module
' fields and sends each row to one of two workers, chosen by the row's type column. SubDelete
' edits a document loaded into PDFLib; SubDeleteDA works through the DA handle calls. The save
' routines record success in ProverkaSaveAsDelete and the written path in NameSaveNewFile, which
' SubStartDelete reads once all rows are done.
Option Compare Text

Module FOknoParentDeleteModul

    ''' <summary>
    ''' True processes every grid row and False only the current one. It is set only when one of the
    ''' two option buttons is checked, so with neither checked it keeps the value from the previous
    ''' run.
    ''' </summary>
    Private PDFDeleteAllFile As Boolean
    ''' <summary>
    ''' True deletes the pages named in PDFStrokaDeletePage; False keeps them and deletes all other
    ''' pages.
    ''' </summary>
    Private PDFViborDeletePage As Boolean
    ''' <summary>
    ''' Only matters in keep mode: True writes the kept pages with one ExtractFilePagesEx call
    ''' instead of deleting pages one by one.
    ''' </summary>
    Private PDFOstavitNewFile As Boolean
    ''' <summary>
    ''' Page list as typed by the user, passed unchanged both to
    ''' SubPolusitStrokuNomerovTolkoStranici and as the page argument of ExtractFilePagesEx.
    ''' </summary>
    Private PDFStrokaDeletePage As String
    ''' <summary>
    ''' Set True by any save routine whose save call returned nonzero; it gates the closing messages
    ''' and folder opening.
    ''' </summary>
    Private ProverkaSaveAsDelete As Boolean
    ''' <summary>
    ''' Path of the last file written; in all-rows mode later rows overwrite it, so only the last
    ''' saved file's folder is offered for opening.
    ''' </summary>
    Private NameSaveNewFile As String

    ''' <summary>
    ''' DeleteSaveAs True sends every save through a SaveFileDialog instead of the ParamSaveAs
    ''' folder rules. SubGetParamSaveAs is called before any save routine reads ParamSaveAs. Under
    ''' On Error Resume Next a failing statement is skipped and the run goes on.
    ''' </summary>
    Public Sub SubStartDelete(ByVal DeleteSaveAs As Boolean)

        On Error Resume Next

        SubGetParamSaveAs()

        With FOknoParentDelete
            If .Option_FileAll.Checked = True Then
                PDFDeleteAllFile = True
            End If
            If .Option_FileActiv.Checked = True Then
                PDFDeleteAllFile = False
            End If
            If .Option_Delete.Checked = True Then
                PDFViborDeletePage = True
            Else
                PDFViborDeletePage = False
            End If
            If .Check_OstavitFastMetod.Checked = True Then
                PDFOstavitNewFile = True
            Else
                PDFOstavitNewFile = False
            End If
            PDFStrokaDeletePage = .Text_ViborPage.Text
        End With

        ' Cleared before dispatch so the messages below reflect only saves made in this run.
        ProverkaSaveAsDelete = False
        If PDFDeleteAllFile = True Then
            SubDeleteAllFail(DeleteSaveAs)
        End If
        If PDFDeleteAllFile = False Then
            SubDeleteActivniiFail(DeleteSaveAs)
        End If
        FOknoNumberPDF.ProgressBar.Value = 0
        FOknoNumberPDF.ProgressBar.Visible = False
        ' With the ask setting on, the user is asked before the folder opens; otherwise the info
        ' message may show. The later open-folder-after check is skipped when the ask setting is
        ' on, so the folder opens at most once per run.
        If ProverkaSaveAsDelete = True Then
            If FOknoParentNastroika.Check_ShowMsgOpenFolder.Checked = True Then
                If MsgBox(FOknoNumberPDF.MSG0026.Text, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, NamePrograma) = MsgBoxResult.Yes Then
                    UnicodeOpenFileFolder(NameSaveNewFile)
                End If
            ElseIf FOknoParentNastroika.Check_ShowMsgJob.Checked = True Then
                MsgBox(FOknoNumberPDF.MSG0025.Text, MsgBoxStyle.Information, NamePrograma)
            End If
            If FOknoNumberPDF.Check_OpenFolderPosle.Checked = True Then
                If FOknoParentNastroika.Check_ShowMsgOpenFolder.Checked = False Then
                    UnicodeOpenFileFolder(NameSaveNewFile)
                End If
            End If
        End If

        FOknoNumberPDF.ProgressBar.Value = 0
        FOknoNumberPDF.ProgressBar.Visible = False

    End Sub

    Public Sub SubDeleteActivniiFail(ByVal DeleteSaveAs As Boolean)

        On Error Resume Next

        ' Name, full path and type all come from the row that holds the current cell.
        Dim TNameFile As String = FOknoNumberPDF.Tablica.Item(StolbecName, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
        Dim TFullPut As String = FOknoNumberPDF.Tablica.Item(StolbecFullPut, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
        Dim TTypeFail As String = FOknoNumberPDF.Tablica.Item(StolbecTablFileDA, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
        ' Option Compare Text makes this comparison ignore letter case, so the type text matches
        ' NazvanieFailDA in any case.
        If TTypeFail = NazvanieFailDA Then
            Call SubDeleteDA(TNameFile, TFullPut, DeleteSaveAs)
        Else
            Call SubDelete(TNameFile, TFullPut, DeleteSaveAs)
        End If

    End Sub

    Public Sub SubDeleteAllFail(ByVal DeleteSaveAs As Boolean)

        On Error Resume Next

        With FOknoNumberPDF.Tablica
            Dim TNameFile As String
            Dim TFullPut As String
            Dim TTypeFail As String = ""

            ' PrervatProverka is checked before each row, so a cancel stops before the next file
            ' is opened; the worker for the current file also checks it on its own.
            For tstr As Integer = 0 To .RowCount - 1
                If PrervatProverka() = True Then
                    Exit For
                End If
                Call SubVidelitStroku(FOknoNumberPDF.Tablica, tstr)
                TNameFile = FOknoNumberPDF.Tablica.Item(StolbecName, tstr).Value
                TFullPut = FOknoNumberPDF.Tablica.Item(StolbecFullPut, tstr).Value
                TTypeFail = FOknoNumberPDF.Tablica.Item(StolbecTablFileDA, tstr).Value
                If TTypeFail = NazvanieFailDA Then
                    Call SubDeleteDA(TNameFile, TFullPut, DeleteSaveAs)
                Else
                    Call SubDelete(TNameFile, TFullPut, DeleteSaveAs)
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' A zero handle from LoadFromFile means the load failed: this file is skipped after an error
    ''' message, while an all-rows run moves on to the next row.
    ''' </summary>
    Private Sub SubDelete(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal DeleteSaveAs As Boolean)

        On Error Resume Next

        Dim readFile As Integer
        Dim CountPostraniy As Integer

        readFile = PDFLib.LoadFromFile(PDFPolniiPutFail, Password)
        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000140 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        CountPostraniy = PDFLib.PageCount
        ' The page count sets the progress range; the loop below moves the bar from 0 up to
        ' CountPostraniy - 1.
        FOknoNumberPDF.ProgressBar.Maximum = CountPostraniy
        FOknoNumberPDF.ProgressBar.Visible = True

        If PrervatProverka() = True Then
            PDFLib.RemoveDocument(readFile)
            Exit Sub
        End If

        ' Fast keep path: the pages are extracted from the file on disk, so the loaded document
        ' serves only for the page count and is removed unchanged.
        If PDFViborDeletePage = False And PDFOstavitNewFile = True Then
            FOknoNumberPDF.ProgressBar.Value = 0
            FOknoNumberPDF.ProgressBar.Visible = False
            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            If DeleteSaveAs = False Then
                Call SubSaveOstavitNewFile(PDFNameFile, PDFPolniiPutFail, PDFStrokaDeletePage)
            Else
                Call SubSaveAsOstavitNewFile(PDFNameFile, PDFPolniiPutFail, PDFStrokaDeletePage)
            End If
            PDFLib.RemoveDocument(readFile)
            PDFLib.RemoveDocument(PDFLib.SelectedDocument)
            Exit Sub
        End If

        ' Must run before the loop, since FunctionGetTolkoStranici is then asked about each page
        ' number.
        Call SubPolusitStrokuNomerovTolkoStranici(PDFStrokaDeletePage)
        ' Pages go from the last one down so the numbers still to visit do not shift: with 5 pages
        ' and pages 2 and 4 to delete, page 4 goes first and page 2 is still page 2, whereas going
        ' upward old page 4 would have become page 3.
        For idx As Integer = CountPostraniy To 1 Step -1
            If PrervatProverka() = True Then
                Exit For
            End If
            FOknoNumberPDF.ProgressBar.Value = CountPostraniy - idx
            ' In delete mode only pages for which FunctionGetTolkoStranici returns True are
            ' removed; in keep mode only those returning False are removed.
            If PDFViborDeletePage = True Then
                If FunctionGetTolkoStranici(idx) = False Then
                    Continue For
                End If
            End If
            If PDFViborDeletePage = False Then
                If FunctionGetTolkoStranici(idx) = True Then
                    Continue For
                End If
            End If
            PDFLib.DeletePages(idx, 1)
        Next

        ' A cancel during the loop drops the edited document without calling any save, so the file
        ' on disk is not rewritten.
        If PrervatProverka() = True Then
            PDFLib.RemoveDocument(readFile)
            PDFLib.RemoveDocument(PDFLib.SelectedDocument)
            Exit Sub
        Else
            ' DoEvents lets pending window messages run so the form can repaint before the save
            ' starts.
            Application.DoEvents()
            Application.DoEvents()
            FOknoNumberPDF.ProgressBar.Value = 0
            FOknoNumberPDF.ProgressBar.Visible = False
            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            If DeleteSaveAs = False Then
                Call SubSaveDeleteDocPDF(PDFNameFile, PDFPolniiPutFail)
            Else
                Call SubSaveAsDeleteDocPDF(PDFNameFile, PDFPolniiPutFail)
            End If
            PDFLib.RemoveDocument(readFile)
            PDFLib.RemoveDocument(PDFLib.SelectedDocument)
        End If

    End Sub

    ''' <summary>
    ''' Target folder by ParamSaveAs.SaveKuda: 2 uses FolderSaveKuda, 3 a subfolder
    ''' SubFolderSaveKuda under the source file's folder, and any other value the source folder;
    ''' missing folders are created first. Example with SaveKuda 3, SubFolderSaveKuda Out and source
    ''' name a.pdf: the candidate is source folder &amp; RazdelitelPuti &amp; Out &amp;
    ''' RazdelitelPuti &amp; a &amp; FilePDF.
    ''' </summary>
    Private Sub SubSaveDeleteDocPDF(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String)

        On Error Resume Next

        Dim FullSaveKakName As String
        Dim PutSaveKak As String = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
        Dim Papka As String
        Dim SaveNameFile As String = System.IO.Path.GetFileNameWithoutExtension(PDFNameFile)

        Select Case ParamSaveAs.SaveKuda
            Case 2
                PutSaveKak = ParamSaveAs.FolderSaveKuda
                If UnicodeNaitiPapku(PutSaveKak) = False Then
                    Call UnicodeSozdatFolder(PutSaveKak)
                End If
            Case 3
                Papka = PutSaveKak & RazdelitelPuti & ParamSaveAs.SubFolderSaveKuda
                If UnicodeNaitiPapku(Papka) = False Then
                    Call UnicodeSozdatFolder(Papka)
                End If
                PutSaveKak = Papka
        End Select
        FullSaveKakName = RazdelitelPuti & SaveNameFile
        Dim PutPapkaSave As String = PutSaveKak
        PutSaveKak = PutSaveKak & FullSaveKakName & FilePDF
        ' ProverkaEstFileToNomer gets the full candidate and the same path without FilePDF, and
        ' its result is the path that is saved to.
        PutSaveKak = ProverkaEstFileToNomer(PutSaveKak, PutPapkaSave & FullSaveKakName)
        ' For 4 the computed name is discarded and the edited document replaces the source file
        ' itself.
        If ParamSaveAs.SaveKuda = 4 Then
            PutSaveKak = PDFPolniiPutFail
        End If
        ' A zero result leaves both status fields untouched, so this file brings no success
        ' message or folder opening.
        If PDFLib.SaveToFile(PutSaveKak) = 0 Then Exit Sub
        NameSaveNewFile = PutSaveKak
        ProverkaSaveAsDelete = True

    End Sub

    ''' <summary>
    ''' The dialog opens in the source file's folder; cancelling leaves the status fields unchanged,
    ''' and in all-rows mode it appears once per file.
    ''' </summary>
    Private Sub SubSaveAsDeleteDocPDF(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String)

        On Error Resume Next

        Dim SaveFileName As String = ""
        Dim FileWer As New SaveFileDialog
        With FileWer
            .FileName = PDFNameFile
            .InitialDirectory = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
            .Filter = FilterSaveAsPDF
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFileName = .FileName
                If PDFLib.SaveToFile(SaveFileName) = 0 Then Exit Sub
                ProverkaSaveAsDelete = True
                NameSaveNewFile = SaveFileName
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same flow as SubDelete but through the DA calls; after a successful DAOpenFile every exit
    ''' path closes the handle with DACloseFile.
    ''' </summary>
    Private Sub SubDeleteDA(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal DeleteSaveAs As Boolean)

        On Error Resume Next

        Dim DAReadFile, DAFindPageProxy As Integer
        Dim CountPostraniy1 As Integer

        DAReadFile = PDFLib.DAOpenFile(PDFPolniiPutFail, Password)
        If DAReadFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000143 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        CountPostraniy1 = PDFLib.DAGetPageCount(DAReadFile)
        FOknoNumberPDF.ProgressBar.Maximum = CountPostraniy1
        FOknoNumberPDF.ProgressBar.Visible = True

        If PrervatProverka() = True Then
            PDFLib.DACloseFile(DAReadFile)
            Exit Sub
        End If

        ' The handle is closed before extraction, since ExtractFilePagesEx reads the source again
        ' by path and password.
        If PDFViborDeletePage = False And PDFOstavitNewFile = True Then
            PDFLib.DACloseFile(DAReadFile)
            Application.DoEvents()
            Application.DoEvents()
            FOknoNumberPDF.ProgressBar.Value = 0
            FOknoNumberPDF.ProgressBar.Visible = False
            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            If DeleteSaveAs = False Then
                Call SubSaveOstavitNewFile(PDFNameFile, PDFPolniiPutFail, PDFStrokaDeletePage)
            Else
                Call SubSaveAsOstavitNewFile(PDFNameFile, PDFPolniiPutFail, PDFStrokaDeletePage)
            End If
            Exit Sub
        End If

        Call SubPolusitStrokuNomerovTolkoStranici(PDFStrokaDeletePage)
        ' Same downward order and selection rules as in SubDelete; each chosen page is located
        ' with DAFindPage and handed to DACapturePage.
        For idx As Integer = CountPostraniy1 To 1 Step -1
            If PrervatProverka() = True Then
                Exit For
            End If
            FOknoNumberPDF.ProgressBar.Value = CountPostraniy1 - idx
            If PDFViborDeletePage = True Then
                If FunctionGetTolkoStranici(idx) = False Then
                    Continue For
                End If
            End If
            If PDFViborDeletePage = False Then
                If FunctionGetTolkoStranici(idx) = True Then
                    Continue For
                End If
            End If
            DAFindPageProxy = PDFLib.DAFindPage(DAReadFile, idx)
            PDFLib.DACapturePage(DAReadFile, DAFindPageProxy)
        Next

        If PrervatProverka() = True Then
            PDFLib.DACloseFile(DAReadFile)
            Exit Sub
        Else
            Application.DoEvents()
            Application.DoEvents()
            FOknoNumberPDF.ProgressBar.Value = 0
            FOknoNumberPDF.ProgressBar.Visible = False
            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            If DeleteSaveAs = False Then
                ' The save works from the still open handle, so it has to run before the
                ' DACloseFile below.
                Call SubSaveDeleteDocPDFDA(PDFNameFile, PDFPolniiPutFail, DAReadFile)
            Else
                Call SubSaveAsDeleteDocPDFDA(PDFNameFile, PDFPolniiPutFail, DAReadFile)
            End If
            PDFLib.DACloseFile(DAReadFile)
        End If

    End Sub

    ''' <summary>
    ''' Same target path rules as SubSaveDeleteDocPDF, but writes with DASaveAsFile from the handle
    ''' in PDFLoadFromFile, which the caller closes afterwards.
    ''' </summary>
    Private Sub SubSaveDeleteDocPDFDA(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal PDFLoadFromFile As Integer)

        On Error Resume Next

        Dim FullSaveKakName As String
        Dim PutSaveKak As String = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
        Dim Papka As String
        Dim SaveNameFile As String = System.IO.Path.GetFileNameWithoutExtension(PDFNameFile)

        Select Case ParamSaveAs.SaveKuda
            Case 2
                PutSaveKak = ParamSaveAs.FolderSaveKuda
                If UnicodeNaitiPapku(PutSaveKak) = False Then
                    Call UnicodeSozdatFolder(PutSaveKak)
                End If
            Case 3
                Papka = PutSaveKak & RazdelitelPuti & ParamSaveAs.SubFolderSaveKuda
                If UnicodeNaitiPapku(Papka) = False Then
                    Call UnicodeSozdatFolder(Papka)
                End If
                PutSaveKak = Papka
        End Select
        FullSaveKakName = RazdelitelPuti & SaveNameFile
        Dim PutPapkaSave As String = PutSaveKak
        PutSaveKak = PutSaveKak & FullSaveKakName & FilePDF
        PutSaveKak = ProverkaEstFileToNomer(PutSaveKak, PutPapkaSave & FullSaveKakName)
        If ParamSaveAs.SaveKuda = 4 Then
            PutSaveKak = PDFPolniiPutFail
        End If
        If PDFLib.DASaveAsFile(PDFLoadFromFile, PutSaveKak) = 0 Then Exit Sub
        NameSaveNewFile = PutSaveKak
        ProverkaSaveAsDelete = True

    End Sub

    ''' <summary>
    ''' Dialog counterpart of SubSaveDeleteDocPDFDA, saving from the same open handle.
    ''' </summary>
    Private Sub SubSaveAsDeleteDocPDFDA(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal PDFLoadFromFile As Integer)

        On Error Resume Next

        Dim SaveFileName As String = ""
        Dim FileWer As New SaveFileDialog
        With FileWer
            .FileName = PDFNameFile
            .InitialDirectory = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
            .Filter = FilterSaveAsPDF
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFileName = .FileName
                If PDFLib.DASaveAsFile(PDFLoadFromFile, SaveFileName) = 0 Then Exit Sub
                ProverkaSaveAsDelete = True
                NameSaveNewFile = SaveFileName
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same target path rules as SubSaveDeleteDocPDF. ExtractFilePagesEx reads the source by path
    ''' and password and writes the pages in OstavitStranica to the target, so with SaveKuda 4 the
    ''' result replaces the source.
    ''' </summary>
    Private Sub SubSaveOstavitNewFile(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal OstavitStranica As String)

        On Error Resume Next

        Dim FullSaveKakName As String
        Dim PutSaveKak As String = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
        Dim Papka As String
        Dim SaveNameFile As String = System.IO.Path.GetFileNameWithoutExtension(PDFNameFile)

        Select Case ParamSaveAs.SaveKuda
            Case 2
                PutSaveKak = ParamSaveAs.FolderSaveKuda
                If UnicodeNaitiPapku(PutSaveKak) = False Then
                    Call UnicodeSozdatFolder(PutSaveKak)
                End If
            Case 3
                Papka = PutSaveKak & RazdelitelPuti & ParamSaveAs.SubFolderSaveKuda
                If UnicodeNaitiPapku(Papka) = False Then
                    Call UnicodeSozdatFolder(Papka)
                End If
                PutSaveKak = Papka
        End Select
        FullSaveKakName = RazdelitelPuti & SaveNameFile
        Dim PutPapkaSave As String = PutSaveKak
        PutSaveKak = PutSaveKak & FullSaveKakName & FilePDF
        PutSaveKak = ProverkaEstFileToNomer(PutSaveKak, PutPapkaSave & FullSaveKakName)
        If ParamSaveAs.SaveKuda = 4 Then
            PutSaveKak = PDFPolniiPutFail
        End If
        If PDFLib.ExtractFilePagesEx(PDFPolniiPutFail, Password, PutSaveKak, OstavitStranica, 0) = 0 Then Exit Sub
        NameSaveNewFile = PutSaveKak
        ProverkaSaveAsDelete = True

    End Sub

    ''' <summary>
    ''' Dialog counterpart of SubSaveOstavitNewFile; only a nonzero extraction result sets
    ''' ProverkaSaveAsDelete.
    ''' </summary>
    Private Sub SubSaveAsOstavitNewFile(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal OstavitStranica As String)

        On Error Resume Next

        Dim SaveFileName As String = ""
        Dim FileWer As New SaveFileDialog
        With FileWer
            .FileName = PDFNameFile
            .InitialDirectory = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
            .Filter = FilterSaveAsPDF
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFileName = .FileName
                If PDFLib.ExtractFilePagesEx(PDFPolniiPutFail, Password, SaveFileName, OstavitStranica, 0) = 0 Then Exit Sub
                ProverkaSaveAsDelete = True
            End If
        End With
        NameSaveNewFile = SaveFileName

    End Sub

End Module
