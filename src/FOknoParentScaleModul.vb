''' <summary>
''' Rescales pages to a standard paper format. SubStartScale passes SubScale to SubStartJobPDF
''' together with the all-files option and the Save As choice. SubScale finds the chosen format by
''' its position in Combo_ScaleFormat, so the ScaleW/ScaleH order must match that list. For each
''' page to treat, it bakes the rotation into the page, sets the new size in points, and fits the
''' content with one uniform factor.
''' </summary>
Module FOknoParentScaleModul

    ' Размеры форматов в пунктах, по порядку Combo_ScaleFormat: A0..A6, Letter, Legal, Tabloid.
    Private ScaleW() As Double = {2384, 1684, 1191, 842, 595, 420, 298, 612, 612, 792}
    Private ScaleH() As Double = {3370, 2384, 1684, 1191, 842, 595, 420, 792, 1008, 1224}

    Public Sub SubStartScale(ByVal ScaleSaveAs As Boolean)
        On Error Resume Next
        SubStartJobPDF(FOknoParentScale.Option_FileAll.Checked, ScaleSaveAs, AddressOf SubScale)
    End Sub

    ' Выбранные страницы открытого документа получают выбранный формат.
    Private Sub SubScale()
        On Error Resume Next
        Dim CountPage As Integer = PDFLib.PageCount
        Dim w, h, k, WF, HF As Double
        FOknoNumberPDF.ProgressBar.Maximum = CountPage
        PDFLib.SetMeasurementUnits(0)
        With FOknoParentScale
            Dim F As Integer = .Combo_ScaleFormat.Items.IndexOf(.Combo_ScaleFormat.Text)
            ' Text typed into the combo that is not one of its items gives -1, and then no page is
            ' changed.
            If F < 0 Then Exit Sub
            WF = ScaleW(F) : HF = ScaleH(F)
            Call SubPolusitStrokuNomerovTolkoStranici(.Text_ViborPage.Text)
            For idx As Integer = 1 To CountPage
                If PrervatProverka() = True Then Exit For
                FOknoNumberPDF.ProgressBar.Value = idx
                If .Option_ViborPage.Checked = True AndAlso FunctionGetTolkoStranici(idx) = False Then Continue For
                PDFLib.SelectPage(idx)
                PDFLib.NormalizePage(0) ' razmeri stranici - kak ee vidno, s uchetom povorota
                w = PDFLib.PageWidth : h = PDFLib.PageHeight
                ' Example: a Letter page of 612×792 going to A4 (595×842) gets k = min(0.972,
                ' 1.063) = 0.972. The content becomes 595×770 and, when centred, is shifted up by
                ' (842 − 770) / 2 = 36 points.
                k = Math.Min(WF / w, HF / h)
                PDFLib.SetPageDimensions(WF, HF)
                If .Check_ScaleCenter.Checked Then
                    PDFLib.ScaleContent(k, (WF - w * k) / 2, (HF - h * k) / 2)
                Else
                    PDFLib.ScaleContent(k, 0, 0)
                End If
            Next
        End With
    End Sub

End Module
