Option Compare Text

Module FOknoParentExportModul

    ''' <summary>
    ''' Settings are copied from FOknoParentExport once per run, so every file and page in that run
    ''' uses the same snapshot.
    ''' </summary>
    Private ExportAllFile As Boolean
    Private ExportViborPage As Boolean
    Private ExportStrokaPage As String
    Private ExportFormat As Integer
    Private ExportDPI As Integer
    Private ExportPapka As String
    ''' <summary>
    ''' ProverkaSaveExport is reset on each run and set when any page is written. NameSaveNewFile
    ''' keeps the last path written and is not reset.
    ''' </summary>
    Private ProverkaSaveExport As Boolean
    Private NameSaveNewFile As String
    ' Расширения по номеру формата RenderPageToFile: 0 BMP, 1 JPEG, 2 WMF, 3 EMF, 4 EPS, 5 PNG, 6 GIF, 7 TIFF.
    Private ReadOnly ExportRashirenie() As String = {".bmp", ".jpg", ".wmf", ".emf", ".eps", ".png", ".gif", ".tif"}

    Public Sub SubStartExport(ByVal SaveAs As Boolean)

        On Error Resume Next

        SubGetParamSaveAs()

        With FOknoParentExport
            ExportAllFile = .Option_FileAll.Checked
            ExportViborPage = .Option_ViborPage.Checked
            ExportStrokaPage = .Text_ViborPage.Text
            Dim Formati() As RadioButton = {.Option_ExportBMP, .Option_ExportJPEG, .Option_ExportWMF, .Option_ExportEMF, .Option_ExportEPS, .Option_ExportPNG, .Option_ExportGIF, .Option_ExportTIFF}
            For idx As Integer = 0 To Formati.Length - 1
                ' The index of the checked format button matches RenderPageToFile's format number
                ' and the ExportRashirenie entry. If no button is checked, the previous value
                ' stays.
                If Formati(idx).Checked = True Then ExportFormat = idx
            Next
            ' The slider is scaled by 50, so a value of 6 renders at 300 DPI.
            ExportDPI = .Slider_KachestvoExport.Value * 50
        End With

        ExportPapka = ""
        If SaveAs = True Then
            ' Save-as asks for one folder for all files. An empty result means cancel, and nothing
            ' is exported.
            ExportPapka = ClassFolderSelectDialog.Show(FOknoNumberPDF.Handle, "", "").FileName
            If ExportPapka = "" Then Exit Sub
        End If

        ProverkaSaveExport = False
        With FOknoNumberPDF.Tablica
            If ExportAllFile = True Then
                For tstr As Integer = 0 To .RowCount - 1
                    If PrervatProverka() = True Then Exit For
                    Call SubVidelitStroku(FOknoNumberPDF.Tablica, tstr)
                    Call SubExport(.Item(StolbecName, tstr).Value, .Item(StolbecFullPut, tstr).Value)
                Next
            Else
                ' Only the current row is exported here, so a current cell is needed.
                Call SubExport(.Item(StolbecName, .CurrentCell.RowIndex).Value, .Item(StolbecFullPut, .CurrentCell.RowIndex).Value)
            End If
        End With

        SubKonecJob(ProverkaSaveExport, NameSaveNewFile, FOknoNumberPDF.MSG0030.Text, FOknoNumberPDF.MSG0029.Text)

    End Sub

    Private Sub SubExport(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String)

        On Error Resume Next

        Dim readFile As Integer = PDFLib.LoadFromFile(PDFPolniiPutFail, Password)
        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000140 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        Dim SaveNameFile As String = System.IO.Path.GetFileNameWithoutExtension(PDFNameFile)
        Dim Papka As String = ExportPapka
        ' Without a chosen folder, the target follows SaveKuda: 2 uses the fixed folder, 3 a named
        ' subfolder of the source folder, 5 a subfolder named after the file, and 1 or 4 the
        ' source folder itself. Example: D:\in\a.pdf with 5 gives D:\in plus the separator plus a.
        If Papka = "" Then
            Papka = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
            Select Case ParamSaveAs.SaveKuda
                Case 2
                    Papka = ParamSaveAs.FolderSaveKuda
                Case 3
                    Papka = Papka & RazdelitelPuti & ParamSaveAs.SubFolderSaveKuda
                Case 5
                    Papka = Papka & RazdelitelPuti & SaveNameFile
            End Select
        End If
        If UnicodeNaitiPapku(Papka) = False Then
            Call UnicodeSozdatFolder(Papka)
        End If

        Dim CountPostraniy As Integer = PDFLib.PageCount
        FOknoNumberPDF.ProgressBar.Maximum = CountPostraniy
        FOknoNumberPDF.ProgressBar.Visible = True
        Call SubPolusitStrokuNomerovTolkoStranici(ExportStrokaPage)
        For idx As Integer = 1 To CountPostraniy
            If PrervatProverka() = True Then
                Exit For
            End If
            ' The bar advances before the page filter is applied, so skipped pages still move it.
            FOknoNumberPDF.ProgressBar.Value = idx
            If ExportViborPage = True And FunctionGetTolkoStranici(idx) = False Then
                Continue For
            End If
            ' Pages are named file_page plus the extension, and existing files get a (N) suffix
            ' instead of being overwritten: if a_3.png exists, a_3(1).png is used.
            Dim PutSave As String = Papka & RazdelitelPuti & SaveNameFile & "_" & idx
            PutSave = ProverkaEstFileToNomer(PutSave & ExportRashirenie(ExportFormat), PutSave)
            ' A nonzero result counts as written; only then is the path remembered for the final
            ' message.
            If PDFLib.RenderPageToFile(ExportDPI, idx, ExportFormat, PutSave) <> 0 Then
                NameSaveNewFile = PutSave
                ProverkaSaveExport = True
            End If
        Next
        ' The document is removed after a stop as well. A failed load exits earlier, before
        ' anything is loaded.
        PDFLib.RemoveDocument(readFile)

    End Sub

End Module
