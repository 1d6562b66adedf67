''' <summary>
''' Post-processes PDF files with PDFLib. SubStartDeystvie loads a file, can replace fonts,
''' compresses content, images and fonts, and saves over the same path. Each step that returns zero
''' shows LastErrorCode, but the later steps still run. SubStartTransformation writes a converted
''' copy to FileName &amp; FormatPDFA and ignores the result.
''' </summary>
Module ModulDeystvie

    Public Sub SubStartDeystvie(ByVal PolniiPutFail As String)

        On Error Resume Next

        Dim readFile As Integer
        Dim Znachenie As Integer

        readFile = PDFLib.LoadFromFile(PolniiPutFail, Password)

        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000139 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        If FOknoParentNastroika.Check_DeystvieZamenaFont.Checked = True Then
            Znachenie = PDFLib.ReplaceFonts(10)
            If Znachenie = 0 Then MsgBox(NameMsgError & MSGNumberSystem000139 & PDFLib.LastErrorCode, MsgBoxStyle.Critical, NamePrograma)
        End If
        Znachenie = PDFLib.CompressContent
        If Znachenie = 0 Then MsgBox(NameMsgError & MSGNumberSystem000139 & PDFLib.LastErrorCode, MsgBoxStyle.Critical, NamePrograma)
        Znachenie = PDFLib.CompressImages(1)
        If Znachenie = 0 Then MsgBox(NameMsgError & MSGNumberSystem000139 & PDFLib.LastErrorCode, MsgBoxStyle.Critical, NamePrograma)
        Znachenie = PDFLib.CompressFonts(1)
        If Znachenie = 0 Then MsgBox(NameMsgError & MSGNumberSystem000139 & PDFLib.LastErrorCode, MsgBoxStyle.Critical, NamePrograma)
        Znachenie = PDFLib.SaveToFile(PolniiPutFail)
        If Znachenie = 0 Then MsgBox(NameMsgError & MSGNumberSystem000139 & PDFLib.LastErrorCode, MsgBoxStyle.Critical, NamePrograma)
        PDFLib.RemoveDocument(readFile)
        PDFLib.RemoveDocument(PDFLib.SelectedDocument)

    End Sub

    Public Sub SubStartTransformation(ByRef FileName As String)

        On Error Resume Next

        ' The suffix is appended to the whole name, so a file a.pdf gets FormatPDFA after its
        ' extension.
        Dim Output As String = FileName & FormatPDFA
        Dim Compatibility As Integer = 1
        Dim Flags As Integer = 0
        PDFLib.TransformFile(FileName, Password, Output, Compatibility, Flags)

    End Sub

End Module
