' Merges the PDFs listed in the FOknoNumberPDF table into one file, using either every row or only
' the rows picked by page-number text. SubStartMerge queues paths in the "NumberPDF_Group" list,
' then calls one of the two save functions. Those functions write the shared fields
' ProverkaSaveAsMerge and NameSaveNewFile, which SubStartMerge reads afterwards to decide on
' messages and opening the folder. Option Compare Text makes the string comparisons here
' case-insensitive, including the path match in the Save As function.
Option Compare Text

Imports System.IO

Module FOknoParentMergeModul
    Dim ProverkaSaveAsMerge As Boolean
    Dim NameSaveNewFile As String

    Public Sub SubStartMerge(MergeSaveAs As Boolean)
        On Error Resume Next
        SubGetParamSaveAs()

        ' The selection text must be parsed before the loop, because FunctionGetTolkoStranici is
        ' queried with 1-based row numbers.
        If FOknoParentMerge.Option_ViborFile.Checked = True Then SubPolusitStrokuNomerovTolkoStranici(FOknoParentMerge.Text_ViborPage.Text)

        Dim NameFileList As String
        Dim PutFileList As String

        For Index = 0 To FOknoNumberPDF.Tablica.RowCount - 1 Step 1
            If PrervatProverka() = True Then Exit For

            NameFileList = FOknoNumberPDF.Tablica.Item(StolbecName, Index).Value
            PutFileList = FOknoNumberPDF.Tablica.Item(StolbecFullPut, Index).Value

            If FOknoParentMerge.Option_AllFile.Checked = True Then PDFLib.AddToFileList("NumberPDF_Group", PutFileList)
            If FOknoParentMerge.Option_ViborFile.Checked = True Then
                ' Row Index 0 is checked as number 1, so a selection of "1,3" keeps the first and
                ' third rows.
                If FunctionGetTolkoStranici(Index + 1) = True Then PDFLib.AddToFileList("NumberPDF_Group", PutFileList)
            End If
        Next

        ' The first row, not the last added, sets the default folder and dialog file name for the
        ' output.
        NameFileList = FOknoNumberPDF.Tablica.Item(StolbecName, 0).Value
        PutFileList = FOknoNumberPDF.Tablica.Item(StolbecFullPut, 0).Value
        ' A cancel during queuing discards the partly filled list, so no merge runs on it.
        If PrervatProverka() = True Then
            PDFLib.ClearFileList("NumberPDF_Group")
            FOknoNumberPDF.ProgressBar.Visible = False
            Exit Sub
        End If

        AddProgressText(FOknoNumberPDF.MSG0011.Text)

        ' The flag is reset before saving, so a Save As cancel or a failed merge leaves it False
        ' and skips every message below.
        ProverkaSaveAsMerge = False

        If MergeSaveAs = False Then SubSaveMergeDocPDF(NameFileList, PutFileList)
        If MergeSaveAs = True Then SubSaveAsMergeDocPDF(NameFileList, PutFileList)

        ' The list is cleared after either save path, so the next merge starts empty.
        PDFLib.ClearFileList("NumberPDF_Group")

        If ProverkaSaveAsMerge = True Then
            If FOknoParentNastroika.Check_ShowMsgOpenFolder.Checked = True Then
                Dim Otvet As Integer = MsgBox(FOknoNumberPDF.MSG0022.Text, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, NamePrograma)
                If Otvet = MsgBoxResult.Yes Then UnicodeOpenFileFolder(NameSaveNewFile)
            ElseIf FOknoParentNastroika.Check_ShowMsgJob.Checked = True Then
                MsgBox(FOknoNumberPDF.MSG0021.Text, MsgBoxStyle.Information + MsgBoxStyle.SystemModal, NamePrograma)
            End If

            ' When the open-folder prompt is enabled, the folder has already been offered above,
            ' so it is not opened a second time here.
            If FOknoNumberPDF.Check_OpenFolderPosle.Checked = True Then
                If FOknoParentNastroika.Check_ShowMsgOpenFolder.Checked = False Then UnicodeOpenFileFolder(NameSaveNewFile)
            End If
        End If

        FOknoNumberPDF.ProgressBar.Visible = False
        FOknoNumberPDF.Tablica.Focus()
    End Sub

    Private Function SubSaveMergeDocPDF(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String) As String
        On Error Resume Next
        Dim SaveRazdel As String
        Dim SaveNameFile As String
        ' Output defaults to the first file's own folder. SaveKuda 2 replaces it with a fixed
        ' folder, and 3 appends a subfolder, creating either one if absent.
        Dim SavePoliePut As String = Path.GetDirectoryName(PDFPolniiPutFail)

        NameSaveNewFile = "Merge"

        If ParamSaveAs.SaveKuda = 2 Then
            SavePoliePut = ParamSaveAs.FolderSaveKuda

            If UnicodeNaitiPapku(SavePoliePut) = False Then UnicodeSozdatFolder(SavePoliePut)
        End If
        If ParamSaveAs.SaveKuda = 3 Then
            Dim Sub1Folder As String = SavePoliePut & "\" & ParamSaveAs.SubFolderSaveKuda
            If UnicodeNaitiPapku(Sub1Folder) = False Then UnicodeSozdatFolder(Sub1Folder)

            SavePoliePut = Sub1Folder
        End If

        SaveRazdel = "\"
        If LangPrograma = "jap" Then SaveRazdel = "\"

        Dim OriginalPath As String = SavePoliePut

        SaveNameFile = OriginalPath & SaveRazdel & "Merge.pdf"
        ' ProverkaEstFileToNomer gets both the full candidate path and the stem without ".pdf",
        ' and its return value is the path used.
        SaveNameFile = ProverkaEstFileToNomer(SaveNameFile, OriginalPath & SaveRazdel & "Merge")

        Dim Rezultat As Integer
        If FOknoParentMerge.Option_AlgoritmStandart.Checked = True Then
            Rezultat = PDFLib.MergeFileList("NumberPDF_Group", SaveNameFile)
        End If

        If FOknoParentMerge.Option_AlgoritmFast.Checked = True Then
            Rezultat = PDFLib.MergeFileListFast("NumberPDF_Group", SaveNameFile)
        End If

        NameSaveNewFile = SaveNameFile
        ' The merge functions report success with any nonzero result.
        ProverkaSaveAsMerge = Rezultat <> 0

        Return SaveNameFile
    End Function

    Private Function SubSaveAsMergeDocPDF(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String) As String
        On Error Resume Next
        Dim SaveNameFile As String = ""
        Dim OutputVFile As String = ""
        Dim Rezultat As Integer

        Dim dlg As New SaveFileDialog()
        dlg.FileName = PDFNameFile
        dlg.InitialDirectory = Path.GetDirectoryName(PDFPolniiPutFail)
        dlg.Filter = "Pdf File|*.pdf"
        If dlg.ShowDialog() = DialogResult.OK Then
            SaveNameFile = dlg.FileName

            If FOknoParentMerge.Option_AlgoritmStandart.Checked = True Then
                Rezultat = PDFLib.MergeFileList("NumberPDF_Group", SaveNameFile)
            End If

            If FOknoParentMerge.Option_AlgoritmFast.Checked = True Then
                Dim ProversaPutFile As String = ""
                Dim ProversaEst As Boolean = False

                ' If the chosen target matches any input row's full path, the standard merge is
                ' used even though the fast algorithm is selected.
                For Index = 0 To FOknoNumberPDF.Tablica.RowCount - 1 Step 1
                    ProversaPutFile = FOknoNumberPDF.Tablica.Item(StolbecFullPut, Index).Value

                    If SaveNameFile = ProversaPutFile Then
                        ProversaEst = True
                        Exit For
                    End If
                Next

                If ProversaEst = True Then Rezultat = PDFLib.MergeFileList("NumberPDF_Group", SaveNameFile)
                If ProversaEst = False Then Rezultat = PDFLib.MergeFileListFast("NumberPDF_Group", SaveNameFile)
            End If

            ProverkaSaveAsMerge = Rezultat <> 0
            NameSaveNewFile = SaveNameFile

            OutputVFile = SaveNameFile
        Else
            ' On cancel the function returns an empty string and NameSaveNewFile keeps its
            ' previous value.
            ProverkaSaveAsMerge = False
        End If
        dlg.Dispose()

        Return OutputVFile
    End Function
End Module
