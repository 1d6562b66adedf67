''' <summary>
''' Applies a layer (optional content group) operation to one or all PDFs of the main table.
''' SubStartLayer hands SubLayer as the Job to SubStartJobPDF, which walks the rows. For each row,
''' SubJobFile loads the file, runs the Job on it, saves through SubSaveJobPDF unless a stop was
''' requested, and removes the document. ProverkaSaveAsJob and NameSaveNewFile collect the outcome
''' across files for the final SubKonecJob message.
''' </summary>
Module FOknoParentLayerModul

    Private ProverkaSaveAsJob As Boolean
    Private NameSaveNewFile As String

    Public Sub SubStartLayer(ByVal LayerSaveAs As Boolean)
        On Error Resume Next
        ' Option_FileAll decides between every table row and the current row only.
        SubStartJobPDF(FOknoParentLayer.Option_FileAll.Checked, LayerSaveAs, AddressOf SubLayer)
    End Sub

    ' Одно действие над слоями открытого документа.
    Private Sub SubLayer()
        On Error Resume Next
        Dim CountLayer As Integer = PDFLib.OptionalContentGroupCount
        Dim CountPage As Integer = PDFLib.PageCount
        Dim ID As Integer
        FOknoNumberPDF.ProgressBar.Maximum = CountLayer
        With FOknoParentLayer
            ' In rename mode, groups are matched by their old name; otherwise they are matched by
            ' the name in Text_LayerName.
            Dim NameLayer As String = If(.Option_LayerPereimenovat.Checked, .Text_LayerOldName.Text, .Text_LayerName.Text)
            Call SubPolusitStrokuNomerovTolkoStranici(.Text_ViborPage.Text)
            ' Counts down so that deleting a group does not renumber groups still to be visited.
            For idx As Integer = CountLayer To 1 Step -1
                If PrervatProverka() = True Then Exit For
                ' With 5 groups, the bar shows 0 to 4 against a maximum of 5.
                FOknoNumberPDF.ProgressBar.Value = CountLayer - idx
                ID = PDFLib.GetOptionalContentGroupID(idx)
                If .Check_LayerALL.Checked = False AndAlso PDFLib.GetOptionalContentGroupName(ID) <> NameLayer Then Continue For
                ' The page filter uses the ranges parsed just above from Text_ViborPage.
                If .Option_ViborPage.Checked = True AndAlso FunctionLayerNaStranicah(ID, CountPage) = False Then Continue For
                ' Each checked option below is applied, in this order, to the matching group.
                If .Option_VidimostON.Checked Then PDFLib.SetOptionalContentGroupVisible(ID, 1)
                If .Option_VidimostOFF.Checked Then PDFLib.SetOptionalContentGroupVisible(ID, 0)
                If .Option_ZablokON.Checked Then PDFLib.SetOptionalContentGroupLocked(ID, 1)
                If .Option_ZablokOFF.Checked Then PDFLib.SetOptionalContentGroupLocked(ID, 0)
                If .Option_LayerDelete.Checked Then PDFLib.DeleteOptionalContentGroup(ID)
                If .Option_LayerPereimenovat.Checked Then PDFLib.SetOptionalContentGroupName(ID, .Text_LayerNewName.Text)
            Next
        End With
    End Sub

    ' Есть ли слой на выбранных страницах.
    Private Function FunctionLayerNaStranicah(ByVal ID As Integer, ByVal CountPage As Integer) As Boolean
        For idx As Integer = 1 To CountPage
            If FunctionGetTolkoStranici(idx) = True Then
                PDFLib.SelectPage(idx)
                If PDFLib.PageHasOptionalContentGroup(ID) <> 0 Then Return True
            End If
        Next
        Return False
    End Function

    ' Общий ход работы (слои, масштаб): файлы, открытие, Job, сохранение, сообщения.
    Public Sub SubStartJobPDF(ByVal FileAll As Boolean, ByVal JobSaveAs As Boolean, ByVal Job As Action)
        On Error Resume Next
        SubGetParamSaveAs()
        ProverkaSaveAsJob = False
        With FOknoNumberPDF.Tablica
            Dim Pervaia As Integer = 0, Posledniaia As Integer = .RowCount - 1
            ' With FileAll off, the loop covers only the current row, which needs a current cell.
            If FileAll = False Then Pervaia = .CurrentCell.RowIndex : Posledniaia = Pervaia
            For tstr As Integer = Pervaia To Posledniaia
                If PrervatProverka() = True Then Exit For
                ' Rows are highlighted only when all of them are being walked.
                If FileAll = True Then Call SubVidelitStroku(FOknoNumberPDF.Tablica, tstr)
                Call SubJobFile(.Item(StolbecName, tstr).Value, .Item(StolbecFullPut, tstr).Value, JobSaveAs, Job)
            Next
        End With
        SubKonecJob(ProverkaSaveAsJob, NameSaveNewFile, FOknoNumberPDF.MSG0026.Text, FOknoNumberPDF.MSG0025.Text)
    End Sub

    Private Sub SubJobFile(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal JobSaveAs As Boolean, ByVal Job As Action)
        On Error Resume Next
        Dim readFile As Integer = PDFLib.LoadFromFile(PDFPolniiPutFail, Password)
        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000140 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If
        FOknoNumberPDF.ProgressBar.Value = 0
        FOknoNumberPDF.ProgressBar.Visible = True
        Job()
        ' A stop during Job skips saving that file, but its document is still removed below.
        If PrervatProverka() = False Then
            FOknoNumberPDF.ProgressBar.Value = 0
            FOknoNumberPDF.ProgressBar.Visible = False
            Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
            Call SubSaveJobPDF(PDFNameFile, PDFPolniiPutFail, JobSaveAs)
        End If
        PDFLib.RemoveDocument(readFile)
    End Sub

    Private Sub SubSaveJobPDF(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal JobSaveAs As Boolean)
        On Error Resume Next
        ' An empty path from FunctionPutSave skips saving, and a SaveToFile result of 0 leaves the
        ' success flag untouched.
        Dim PutSaveKak As String = FunctionPutSave(PDFNameFile, PDFPolniiPutFail, System.IO.Path.GetFileNameWithoutExtension(PDFNameFile), JobSaveAs)
        If PutSaveKak = "" Then Exit Sub
        If PDFLib.SaveToFile(PutSaveKak) = 0 Then Exit Sub
        NameSaveNewFile = PutSaveKak
        ProverkaSaveAsJob = True
    End Sub

End Module
