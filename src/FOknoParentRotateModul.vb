Option Compare Text

''' <summary>
''' Rotates the pages of the selected PDFs, and provides the file loop, save-path choice and
''' end-of-job messages that other modules also call.
''' </summary>
Module FOknoParentRotateModul

    Private ProverkaSaveAsRotate As Boolean
    Private NameSaveNewFile As String
    ''' <summary>
    ''' The SaveAs flag is kept in this field because the Action passed to SubJobFaili carries only
    ''' the name and the path.
    ''' </summary>
    Private RotateSaveAs As Boolean

    Public Sub SubStartRotate(ByVal SaveAs As Boolean)

        On Error Resume Next

        SubGetParamSaveAs()
        ProverkaSaveAsRotate = False
        RotateSaveAs = SaveAs
        ' When FileAll is checked, every table row is processed; otherwise only the current row
        ' is.
        SubJobFaili(FOknoParentRotate.Option_FileAll.Checked, AddressOf SubRotate)
        SubKonecJob(ProverkaSaveAsRotate, NameSaveNewFile, FOknoNumberPDF.MSG0024.Text, FOknoNumberPDF.MSG0023.Text)

    End Sub

    Private Sub SubRotate(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String)

        On Error Resume Next

        ' The default is 270, used when neither the 90 nor the 180 option is checked.
        Dim Ugol As Integer = 270
        If FOknoParentRotate.Option_UgolRotate90.Checked = True Then Ugol = 90
        If FOknoParentRotate.Option_UgolRotate180.Checked = True Then Ugol = 180

        Dim readFile As Integer = PDFLib.LoadFromFile(PDFPolniiPutFail, Password)
        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000140 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        Dim CountPostraniy As Integer = PDFLib.PageCount
        FOknoNumberPDF.ProgressBar.Maximum = CountPostraniy
        FOknoNumberPDF.ProgressBar.Visible = True
        Call SubPolusitStrokuNomerovTolkoStranici(FOknoParentRotate.Text_ViborPage.Text)
        ' Unlike numbering, every page is visited; only the selection list filters them.
        For idx As Integer = 1 To CountPostraniy
            If PrervatProverka() = True Then Exit For
            FOknoNumberPDF.ProgressBar.Value = idx
            If FOknoParentRotate.Option_ViborPage.Checked = True And FunctionGetTolkoStranici(idx) = False Then Continue For
            PDFLib.SelectPage(idx)
            ' The angle is added to the existing rotation. For example, 270 + 180 = 450, and 450
            ' Mod 360 = 90.
            PDFLib.RotatePage((PDFLib.PageRotation + Ugol) Mod 360)
        Next

        ' An interrupted file is not saved, but the document below is still released.
        If PrervatProverka() = False Then
            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            Dim SaveFileName As String = FunctionPutSave(PDFNameFile, PDFPolniiPutFail, System.IO.Path.GetFileNameWithoutExtension(PDFNameFile), RotateSaveAs)
            ' Because of AndAlso, SaveToFile is not called for an empty path. The success flag and
            ' the name are set only when the save works.
            If SaveFileName <> "" AndAlso PDFLib.SaveToFile(SaveFileName) <> 0 Then
                NameSaveNewFile = SaveFileName
                ProverkaSaveAsRotate = True
            End If
        End If
        PDFLib.RemoveDocument(readFile)

    End Sub

    ' Vse faili ili aktivnii: Job(Name, FullPut) dlia kazhdogo
    Public Sub SubJobFaili(ByVal VseFaili As Boolean, ByVal Job As Action(Of String, String))

        On Error Resume Next

        With FOknoNumberPDF.Tablica
            For tstr As Integer = 0 To .RowCount - 1
                ' In single mode the loop variable is replaced with the current row, and the loop
                ' ends after one job. With no rows the body never runs.
                If VseFaili = False Then tstr = .CurrentCell.RowIndex
                If PrervatProverka() = True Then Exit For
                Call SubVidelitStroku(FOknoNumberPDF.Tablica, tstr)
                Job(.Item(StolbecName, tstr).Value, .Item(StolbecFullPut, tstr).Value)
                If VseFaili = False Then Exit For
            Next
        End With

    End Sub

    ' Put dlia sohranenia po ParamSaveAs (ili cherez SaveFileDialog); "" esli otmeneno
    Public Function FunctionPutSave(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal SaveNameFile As String, ByVal SaveAs As Boolean) As String

        On Error Resume Next

        ' The source file's folder is the default target.
        Dim PutSaveKak As String = System.IO.Path.GetDirectoryName(PDFPolniiPutFail)
        ' Save As uses the dialog and ignores ParamSaveAs. A cancel returns "".
        If SaveAs = True Then
            Dim FileWer As New SaveFileDialog
            FileWer.FileName = PDFNameFile
            FileWer.InitialDirectory = PutSaveKak
            FileWer.Filter = FilterSaveAsPDF
            If FileWer.ShowDialog = Windows.Forms.DialogResult.OK Then Return FileWer.FileName
            Return ""
        End If

        ' SaveKuda 2 uses a fixed folder, 3 a subfolder of the source folder, and 5 a subfolder
        ' named after the source file. Any other value keeps the source folder.
        Select Case ParamSaveAs.SaveKuda
            Case 2
                PutSaveKak = ParamSaveAs.FolderSaveKuda
            Case 3
                PutSaveKak = PutSaveKak & RazdelitelPuti & ParamSaveAs.SubFolderSaveKuda
            Case 4
                ' Case 4 returns at once, with no folder creation and no ProverkaEstFileToNomer
                ' check. With the names that the callers here pass, this is the source file's own
                ' path.
                Return PutSaveKak & RazdelitelPuti & SaveNameFile & System.IO.Path.GetExtension(PDFPolniiPutFail)
            Case 5
                PutSaveKak = PutSaveKak & RazdelitelPuti & System.IO.Path.GetFileNameWithoutExtension(PDFPolniiPutFail)
        End Select
        ' The target folder is created if it does not exist, before the name is checked.
        If UnicodeNaitiPapku(PutSaveKak) = False Then Call UnicodeSozdatFolder(PutSaveKak)
        Dim FullSaveKakName As String = PutSaveKak & RazdelitelPuti & SaveNameFile
        Return ProverkaEstFileToNomer(FullSaveKakName & FilePDF, FullSaveKakName)

    End Function

    ' Soobshenie v konce raboti i otkrit papku
    Public Sub SubKonecJob(ByVal ProverkaSave As Boolean, ByVal NameFile As String, ByVal MsgOpenFolder As String, ByVal MsgJob As String)

        On Error Resume Next

        ' The progress bar is always reset, even when nothing was saved.
        FOknoNumberPDF.ProgressBar.Value = 0
        FOknoNumberPDF.ProgressBar.Visible = False
        If ProverkaSave = False Then Exit Sub
        ' The open-folder question takes precedence over the plain message. The checkbox below
        ' opens the folder only when the question is disabled, so the folder is never opened
        ' twice.
        If FOknoParentNastroika.Check_ShowMsgOpenFolder.Checked = True Then
            If MsgBox(MsgOpenFolder, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, NamePrograma) = MsgBoxResult.Yes Then
                UnicodeOpenFileFolder(NameFile)
            End If
        ElseIf FOknoParentNastroika.Check_ShowMsgJob.Checked = True Then
            MsgBox(MsgJob, MsgBoxStyle.Information, NamePrograma)
        End If
        If FOknoNumberPDF.Check_OpenFolderPosle.Checked = True And FOknoParentNastroika.Check_ShowMsgOpenFolder.Checked = False Then
            UnicodeOpenFileFolder(NameFile)
        End If

    End Sub

End Module
