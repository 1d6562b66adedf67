Option Compare Text

''' <summary>
''' Stamps page numbers or free text onto PDF pages using the FOknoParentNumber settings, either for
''' real saves or for a temporary preview.
''' </summary>
Module FOknoParentNumberModulStart

    ''' <summary>
    ''' Holds the number for the next stamped page. It is a Double, so fractional intervals
    ''' accumulate. Unless StartVkazdomFile is checked, it carries on from one file to the next.
    ''' </summary>
    Private NomerTekushii As Double
    ''' <summary>
    ''' Becomes True only after a real (non-preview) save succeeds. It is reset at the start of each
    ''' run.
    ''' </summary>
    Private ProverkaSaveAsNumber As Boolean
    ''' <summary>
    ''' Holds the path of the last file saved in the run; with several files, this is the last one.
    ''' </summary>
    Private NameSaveNewFile As String
    ' центр блока текста на странице и поворот
    Private CentrX, CentrY, PovorotCos, PovorotSin As Double

    Public Sub SubStartNumber(ByVal NumberSaveAs As Boolean)

        On Error Resume Next

        SubGetParamSaveAs()
        ProverkaSaveAsNumber = False
        ' The start number is read once per run. SubNumberFile may reset it for each file.
        NomerTekushii = CDbl_Text(FOknoParentNumber.Text_StartNomer.Text)
        With FOknoNumberPDF.Tablica
            If FOknoParentNumber.Option_FileAll.Checked = True Then
                For tstr As Integer = 0 To .RowCount - 1
                    ' Checks for an interrupt before each file, so the files already processed
                    ' stay saved.
                    If PrervatProverka() = True Then
                        Exit For
                    End If
                    Call SubVidelitStroku(FOknoNumberPDF.Tablica, tstr)
                    Call SubNumberFile(.Item(StolbecName, tstr).Value, .Item(StolbecFullPut, tstr).Value, NumberSaveAs, "")
                Next
            Else
                Call SubNumberFile(.Item(StolbecName, .CurrentCell.RowIndex).Value, .Item(StolbecFullPut, .CurrentCell.RowIndex).Value, NumberSaveAs, "")
            End If
        End With
        ' SubKonecJob hides the progress bar and reports only when at least one save succeeded.
        SubKonecJob(ProverkaSaveAsNumber, NameSaveNewFile, FOknoNumberPDF.MSG0019.Text, FOknoNumberPDF.MSG0018.Text)
        If ProverkaSaveAsNumber = True Then
            If FOknoParentNastroika.Check_NumberOknoProsmotr.Checked = True Then
                ' Only the last saved file is opened in the viewer.
                Call SubOtkritProsmotr(NameSaveNewFile, System.IO.Path.GetFileName(NameSaveNewFile))
            End If
        End If

    End Sub

    ' Пробный просмотр: нумерует временную копию активного файла и показывает её.
    Public Sub SubPreviewNumber()

        On Error Resume Next

        ' The preview uses a fixed temp file name, so each preview replaces the previous one.
        Dim PutPreview As String = System.IO.Path.GetTempPath & "NumberPDFPreview" & FilePDF
        Dim TName As String = FOknoNumberPDF.Tablica.Item(StolbecName, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
        ' The old preview is deleted first so that the existence check below only sees a file
        ' written by this call.
        UnicodeDeleteFile(PutPreview)
        NomerTekushii = CDbl_Text(FOknoParentNumber.Text_StartNomer.Text)
        ' Because PutPreview is not empty, SubNumberFile saves straight to the temp file and skips
        ' the dialog, the save flags and the post-save actions.
        Call SubNumberFile(TName, FOknoNumberPDF.Tablica.Item(StolbecFullPut, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value, False, PutPreview)
        ' SubNumberFile leaves the progress bar visible when it exits on an interrupt, so it is
        ' reset here.
        FOknoNumberPDF.ProgressBar.Value = 0
        FOknoNumberPDF.ProgressBar.Visible = False
        If UnicodeNaitiFail(PutPreview) = True Then
            Call SubOtkritProsmotr(PutPreview, TName)
        End If

    End Sub

    Private Sub SubOtkritProsmotr(ByVal PutFile As String, ByVal NameFile As String)

        On Error Resume Next

        FOknoViewer.Show()
        FOknoViewer.Text = NameFile
        FOknoViewer.ControlViewerPDF.Algoritm = ""
        FOknoViewer.ControlViewerPDF.SubStart("1", PutFile, False)

    End Sub

    ' PutPreview не пуст: сохранить в него (просмотр), без действий после сохранения.
    Private Sub SubNumberFile(ByVal PDFNameFile As String, ByVal PDFPolniiPutFail As String, ByVal NumberSaveAs As Boolean, ByVal PutPreview As String)

        On Error Resume Next

        ' A zero handle means the load failed. The file is skipped after the message, and the run
        ' goes on with the next file.
        Dim readFile As Integer = PDFLib.LoadFromFile(PDFPolniiPutFail, Password)
        If readFile = 0 Then
            MsgBox(NameMsgError & MSGNumberSystem000140 & PDFLib.LastErrorCode & MSGNumberSystem000141 & FOknoNumberPDF.MSG0015.Text, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If

        Dim CountPostraniy As Integer = PDFLib.PageCount
        FOknoNumberPDF.ProgressBar.Maximum = CountPostraniy
        FOknoNumberPDF.ProgressBar.Visible = True

        With FOknoParentNumber
            ' In per-file mode each document restarts at the start number; otherwise numbering
            ' continues across files.
            If .Option_StartVkazdomFile.Checked = True Then
                NomerTekushii = CDbl_Text(.Text_StartNomer.Text)
            End If
            ' The page range is clamped. An empty or zero start becomes 1, and an end below 1 or
            ' past the last page becomes the last page; with 10 pages, an end of 50 gives 10. If
            ' the start is past the end, no page is stamped but the file is still saved.
            Dim PageStart As Integer = Math.Max(1, CInt(Val(.Text_ListStart.Text)))
            Dim PageEnd As Integer = Val(.Text_ListEnd.Text)
            If PageEnd < 1 Or PageEnd > CountPostraniy Then
                PageEnd = CountPostraniy
            End If
            Dim Shrift As String = .Combo_Shrift.Text
            ' When both boxes are checked, the style is "BoldItalic" and the font name becomes
            ' "Name,BoldItalic".
            Dim Stil As String = IIf(.Check_TextJirnii.Checked, "Bold", "") & IIf(.Check_TextKursiv.Checked, "Italic", "")
            If Stil <> "" Then
                Shrift = Shrift & "," & Stil
            End If
            ' The font is added once per document, and its ID is reused on every page.
            Dim FontID As Integer = PDFLib.AddTrueTypeFont(Shrift, IIf(.Check_TextVnedrit.Checked, 1, 0))

            ' The page-selection text is parsed once per file, before FunctionGetTolkoStranici is
            ' asked about each page.
            Call SubPolusitStrokuNomerovTolkoStranici(.Text_ViborPage.Text)
            For idx As Integer = PageStart To PageEnd
                If PrervatProverka() = True Then
                    ' On an interrupt the document is released and nothing is saved.
                    PDFLib.RemoveDocument(readFile)
                    Exit Sub
                End If
                FOknoNumberPDF.ProgressBar.Value = idx
                ' Parity is taken from the absolute page index, so even-only mode skips pages 1,
                ' 3, 5 and so on.
                If (.Option_ChetniePage.Checked And idx Mod 2 = 1) Or (.Option_NeChetniePage.Checked And idx Mod 2 = 0) Then
                    Continue For
                End If
                If .Check_ViborPage.Checked = True And FunctionGetTolkoStranici(idx) = False Then
                    Continue For
                End If
                PDFLib.SelectPage(idx)
                Call SubNumberPage(idx, CountPostraniy, FontID)
                ' Skipped pages continue before this line, so the number advances only for stamped
                ' pages. For example, start 1 with interval 2 on pages 2, 4 and 6 gives 1, 3 and
                ' 5.
                NomerTekushii = NomerTekushii + CDbl_Text(.Text_IntervalNomer.Text)
            Next
        End With

        FOknoNumberPDF.ProgressBar.Value = 0
        FOknoNumberPDF.ProgressBar.Visible = False
        Call AddProgressText(FOknoNumberPDF.MSG0011.Text)
        Dim PutSave As String = PutPreview
        ' FunctionPutSave returns "" when the dialog is cancelled. In that case nothing is saved.
        If PutSave = "" Then PutSave = FunctionPutSave(PDFNameFile, PDFPolniiPutFail, System.IO.Path.GetFileNameWithoutExtension(PDFNameFile), NumberSaveAs)
        If PutSave <> "" Then
            ' A failed save is treated the same as no save.
            If PDFLib.SaveToFile(PutSave) = 0 Then PutSave = ""
        End If
        PDFLib.RemoveDocument(readFile)
        ' A preview or a failed save stops here, so neither sets ProverkaSaveAsNumber or starts
        ' the post-save actions.
        If PutSave = "" Or PutPreview <> "" Then
            Exit Sub
        End If
        NameSaveNewFile = PutSave
        ProverkaSaveAsNumber = True
        ' The post-save actions receive the saved path after the document has been released.
        If FOknoParentNastroika.Check_DeystvieZamenaFont.Checked = True Then
            ModulDeystvie.SubStartDeystvie(PutSave)
        End If
        If FOknoParentNastroika.Check_DeystvieTransformFile.Checked = True Then
            ModulDeystvie.SubStartTransformation(PutSave)
        End If

    End Sub

    ' Ставит текст номера на выбранную страницу так, как его показывает SubIzmenitKartinkaPoleText.
    Private Sub SubNumberPage(ByVal idx As Integer, ByVal CountPostraniy As Integer, ByVal FontID As Integer)

        On Error Resume Next

        With FOknoParentNumber
            If FOknoParentNastroika.Check_Normalizacia.Checked = True Then
                PDFLib.NormalizePage(0)
            End If
            ' The code below adds the top margin to Y and measures everything in points through
            ' FunctionVPunkti, so these unit and origin settings must stay consistent with that.
            PDFLib.SetMeasurementUnits(0)
            PDFLib.SetOrigin(1)
            PDFLib.SelectFont(FontID)
            Dim Razmer As Double = CDbl_Text(.Combo_TextRazmer.Text)
            PDFLib.SetTextSize(Razmer)

            ' The number is turned into text first, then into Roman numerals or letters if one of
            ' those is chosen.
            Dim Nomer As String = FunctionTipNomer(CStr(NomerTekushii))
            If .Check_VpisatNumberPage.Checked = False Then
                ' With the number off, only the prefix, suffix and total remain.
                Nomer = ""
            End If
            Dim Vsego As String = ""
            If .Check_VsegoStranic.Checked = True Then
                Vsego = FunctionTipNomer(CStr(CountPostraniy))
            End If
            ' The parts are joined and then split into lines on LF after CR is removed. For
            ' example, "Page " & "3" & " of " & "10" gives the single line "Page 3 of 10".
            Dim Stroki() As String = Split(Replace(.Text_PrefixText.Text & Nomer & .Text_SuffixText.Text & Vsego, vbCr, ""), vbLf)
            Dim VisotaStroki As Double = Razmer
            If .Check_PodlojkaUchetVisotaBukvi.Checked = True Then
                ' By default the line height is the font size; this option replaces it with the
                ' measured text height.
                VisotaStroki = PDFLib.GetTextHeight()
            End If
            ' The width of each line is kept for alignment. The block is as wide as the widest
            ' line.
            Dim ShirinaStroki(UBound(Stroki)) As Double
            Dim Shirina As Double = 0
            For i As Integer = 0 To UBound(Stroki)
                ShirinaStroki(i) = PDFLib.GetTextWidth(Stroki(i))
                Shirina = Math.Max(Shirina, ShirinaStroki(i))
            Next
            ' For example, size 12 with two lines gives a height of 24.
            Dim Visota As Double = VisotaStroki * (UBound(Stroki) + 1)
            ' размер блока: по тексту или заданный размер подложки/рамки
            Dim BlokW As Double = Shirina
            Dim BlokH As Double = Visota
            ' A fixed background or frame size replaces the text size. The text is still aligned
            ' inside BlokW.
            If (.Check_Podlojka.Checked Or .Check_Ramka.Checked Or .Check_OnlyPodlojka.Checked) And .Check_PodlojkaPoText.Checked = False Then
                BlokW = FunctionVPunkti(.Text_RamkaDlina.Text)
                BlokH = FunctionVPunkti(.Text_RamkaVisota.Text)
            End If
            Dim Ugol As Double = CDbl_Text(.Combo_TextPovorot.Text)
            PovorotCos = Math.Cos(Ugol * Math.PI / 180)
            PovorotSin = Math.Sin(Ugol * Math.PI / 180)
            ' This is the axis-aligned box around the rotated block. A 100×20 block at 90° gives
            ' 20×100; at 45° both sides are about 84.9.
            Dim GabaritW As Double = Math.Abs(PovorotCos) * BlokW + Math.Abs(PovorotSin) * BlokH
            Dim GabaritH As Double = Math.Abs(PovorotSin) * BlokW + Math.Abs(PovorotCos) * BlokH

            ' 0 лево/верх, 1 центр, 2 право/низ
            Dim PoX As Integer = 1
            Dim PoY As Integer = 1
            If .Option_UgolLevVerh.Checked Or .Option_UgolLevCentr.Checked Or .Option_UgolLevNiz.Checked Then PoX = 0
            If .Option_UgolPravVerh.Checked Or .Option_UgolPravCentr.Checked Or .Option_UgolPravNiz.Checked Then PoX = 2
            If .Option_UgolLevVerh.Checked Or .Option_UgolCentrVerh.Checked Or .Option_UgolPravVerh.Checked Then PoY = 0
            If .Option_UgolLevNiz.Checked Or .Option_UgolCentrNiz.Checked Or .Option_UgolPravNiz.Checked Then PoY = 2
            ' On even pages, symmetry swaps left and right. The centre stays put, since 2 - 1 = 1.
            If .Check_Simetria.Checked = True And idx Mod 2 = 0 Then PoX = 2 - PoX
            Dim PoleL As Double = FunctionVPunkti(.Text_PoleLevoe.Text)
            Dim PoleT As Double = FunctionVPunkti(.Text_PoleVerh.Text)
            ' PoX 0 gives the left margin, 1 the midpoint between the margins, and 2 the right
            ' margin line. On a 595-wide page with 20/20 margins, PoX 2 gives 20 + 2 × 555 / 2 =
            ' 575.
            Dim LiniaX As Double = PoleL + PoX * (PDFLib.PageWidth - FunctionVPunkti(.Text_PolePravoe.Text) - PoleL) / 2
            Dim LiniaY As Double = PoleT + PoY * (PDFLib.PageHeight - FunctionVPunkti(.Text_PoleNiz.Text) - PoleT) / 2
            ' в углу - внутри полей, по центру - центр блока на линии поля
            Dim KX As Double = PoX
            Dim KY As Double = PoY
            ' In corner mode, (1 - K) × Gabarit / 2 pushes the block inside the margins. With a
            ' width of 40 at LiniaX 575 and PoX 2, the centre is 555. Centre mode sets K to 1,
            ' which puts the block's centre on the margin line.
            If .Option_TextPositionCentr.Checked = True Then
                KX = 1
                KY = 1
            End If
            CentrX = LiniaX + (1 - KX) * GabaritW / 2
            CentrY = LiniaY + (1 - KY) * GabaritH / 2

            PDFLib.SetTransparency(.Slider_Prozrachnost.Value)
            If .Check_Podlojka.Checked = True Or .Check_OnlyPodlojka.Checked = True Then
                PDFLib.SetFillColor(PDFPodlojkaRGBColor.Red, PDFPodlojkaRGBColor.Green, PDFPodlojkaRGBColor.Blue)
                ' The background fills the axis-aligned bounding box, while the frame lines below
                ' follow the rotation through SubLinia.
                PDFLib.DrawBox(CentrX - GabaritW / 2, CentrY - GabaritH / 2, GabaritW, GabaritH, 1)
            End If
            If .Check_Ramka.Checked = True Then
                PDFLib.SetLineColor(PDFRamkaRGBColor.Red, PDFRamkaRGBColor.Green, PDFRamkaRGBColor.Blue)
                Dim Tolshina As Double = Val(.Combo_RamkaTolshina.Text)
                ' A thickness that is zero or not a number falls back to 1.
                PDFLib.SetLineWidth(IIf(Tolshina > 0, Tolshina, 1))
                ' The corners are offsets from the block centre with Y pointing down, so the top
                ' side lies at -BlokH/2.
                If .Check_RamkaVerh.Checked Then SubLinia(-BlokW / 2, -BlokH / 2, BlokW / 2, -BlokH / 2)
                If .Check_RamkaPravoe.Checked Then SubLinia(BlokW / 2, -BlokH / 2, BlokW / 2, BlokH / 2)
                If .Check_RamkaNiz.Checked Then SubLinia(BlokW / 2, BlokH / 2, -BlokW / 2, BlokH / 2)
                If .Check_RamkaLevoe.Checked Then SubLinia(-BlokW / 2, BlokH / 2, -BlokW / 2, -BlokH / 2)
            End If
            ' In background-only mode, no text is drawn.
            If .Check_OnlyPodlojka.Checked = True Then
                Exit Sub
            End If

            ' Automatic alignment follows the horizontal position, so a left corner gives
            ' left-aligned text.
            Dim Virav As Integer = PoX
            If .Option_ViravTextLeft.Checked Then Virav = 0
            If .Option_ViravTextCentr.Checked Then Virav = 1
            If .Option_ViravTextRight.Checked Then Virav = 2
            PDFLib.SetTextColor(PDFRGBTextColor.Red, PDFRGBTextColor.Green, PDFRGBTextColor.Blue)
            For i As Integer = 0 To UBound(Stroki)
                ' базовая линия строки: верх строки + 0.8 её высоты
                Dim DX As Double = -BlokW / 2 + Virav * (BlokW - ShirinaStroki(i)) / 2
                Dim DY As Double = -Visota / 2 + (i + 0.8) * VisotaStroki
                If Ugol = 0 Then
                    PDFLib.DrawText(FunctionX(DX, DY), FunctionY(DX, DY), Stroki(i))
                Else
                    PDFLib.DrawRotatedText(FunctionX(DX, DY), FunctionY(DX, DY), Ugol, Stroki(i))
                End If
            Next
        End With

    End Sub

    ' точка блока (от его центра, ось Y вниз) на странице с учётом поворота против часовой стрелки
    Private Function FunctionX(ByVal DX As Double, ByVal DY As Double) As Double
        ' At 90° (cos 0, sin 1), a point DX to the right of the centre lands DX above it, since Y
        ' decreases, which gives a counterclockwise turn on a page with Y pointing down.
        Return CentrX + DX * PovorotCos + DY * PovorotSin
    End Function

    Private Function FunctionY(ByVal DX As Double, ByVal DY As Double) As Double
        Return CentrY - DX * PovorotSin + DY * PovorotCos
    End Function

    ''' <summary>
    ''' Both ends are passed through the same rotation, so the frame turns together with the text.
    ''' </summary>
    Private Sub SubLinia(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double)
        PDFLib.DrawLine(FunctionX(X1, Y1), FunctionY(X1, Y1), FunctionX(X2, Y2), FunctionY(X2, Y2))
    End Sub

    ''' <summary>
    ''' Roman numerals take priority over letters. Otherwise the number is returned as it is.
    ''' </summary>
    Private Function FunctionTipNomer(ByVal Nomer As String) As String
        If FOknoParentNumber.Option_TipTextRim.Checked = True Then
            Return ArabToRoman(Nomer)
        End If
        If FOknoParentNumber.Option_TipTextBukva.Checked = True Then
            Return FunctionZamenaCifraText(Nomer)
        End If
        Return Nomer
    End Function

    ' значение поля в единицах Combo_EdIzmerenia -> пункты
    Private Function FunctionVPunkti(ByVal Text As String) As Double
        ' Index 0 converts millimetres (10 gives about 28.35 pt), 1 converts centimetres and 2
        ' converts inches. Any other index, including none selected, takes the value as points.
        Select Case FOknoParentNumber.Combo_EdIzmerenia.SelectedIndex
            Case 0
                Return CDbl_Text(Text) * 72 / 25.4
            Case 1
                Return CDbl_Text(Text) * 72 / 2.54
            Case 2
                Return CDbl_Text(Text) * 72
        End Select
        Return CDbl_Text(Text)
    End Function

End Module
