Imports System.Drawing.Drawing2D

Module FOknoParentNumberModul

    ''' <summary>
    ''' Rebuilds the preview of the page number on a mock page. It builds the text from prefix,
    ''' number, suffix and total, then converts it to Roman numerals or letters. It sets the font,
    ''' the colours and a translucent underlay, and handles multi-line text. Finally it moves the
    ''' label to one of eight places around a fixed 140 by 220 rectangle at 40,40.
    ''' </summary>
    Sub SubIzmenitKartinkaPoleText()
        On Error Resume Next
        With FOknoParentNumber
            Dim LevoeLeft As Integer = 40
            Dim VerhTop As Integer = 40
            Dim PravoeWidth As Integer = 140
            Dim NizHeight As Integer = 220
            Dim PrefixText As String = .Text_PrefixText.Text
            Dim SuffixText As String = .Text_SuffixText.Text

            ' The rectangle spans x 40 to 180 and y 40 to 260, and every placement below is
            ' computed from these same four values.
            .Shape_KartinkaPole.SetBounds(LevoeLeft, VerhTop, PravoeWidth, NizHeight)

            'ставим значение по умолчанию чтобы не угадывало предыдущее значение
            Dim StranicaTextString As String = ""
            If .Check_VsegoStranic.Checked Then
                'и итоговое общее число страниц
                If FOknoNumberPDF.Tablica.Rows.Count > 0 Then
                    ' Taken from the page-count column of the current row, so a current cell is
                    ' needed. With an empty table the total stays empty.
                    StranicaTextString = FOknoNumberPDF.Tablica.Item(StolbecPageCount, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
                End If
            End If
            'и номер страницы ставим только такой какой есть
            Dim StranicaTextNumber As String = .Text_StartNomer.Text
            'и нужна пометка путем добавления текста к номеру страницы
            If .Check_VpisatNumberPage.Checked = False Then
                ' With the page number switched off, only the prefix, suffix and total remain.
                StranicaTextNumber = ""
            End If
            'если выбраны римские цифры то заменяем и все варианты
            If .Option_TipTextRim.Checked Then
                'заменить и номер страницы на римский
                StranicaTextNumber = ArabToRoman(StranicaTextNumber)
                'и заменить комбинацию из двух страниц на римские комбинации (это не исправнено)
                StranicaTextString = ArabToRoman(StranicaTextString)
            End If 'римские
            'если выбраны буквы то заменяем
            If .Option_TipTextBukva.Checked Then
                ' Letters: 4 becomes D and 28 becomes BB. As in the Roman branch above, where 4
                ' and 12 become IV and XII, empty or non-numeric text becomes empty.
                StranicaTextNumber = FunctionZamenaCifraText(StranicaTextNumber)
                StranicaTextString = FunctionZamenaCifraText(StranicaTextString)
            End If

            'меняем шрифт на соответствующий
            .Label_KartinkaNomer.Font = New Drawing.Font(.Combo_Shrift.Text, 12, FontStyle.Regular)
            ' Both labels first get the regular style at 12 and 14 points. The bold and italic
            ' checks then replace it with the matching style at the same sizes.
            .Label_RamkaText.Font = New Drawing.Font(.Combo_Shrift.Text, 14, FontStyle.Regular)
            If .Check_TextJirnii.CheckState = CheckState.Checked Then
                If .Check_TextKursiv.CheckState = CheckState.Checked Then
                    .Label_KartinkaNomer.Font = New Drawing.Font(.Combo_Shrift.Text, 12, FontStyle.Italic Or FontStyle.Bold)
                    .Label_RamkaText.Font = New Drawing.Font(.Combo_Shrift.Text, 14, FontStyle.Italic Or FontStyle.Bold)
                Else
                    .Label_KartinkaNomer.Font = New Drawing.Font(.Combo_Shrift.Text, 12, FontStyle.Bold)
                    .Label_RamkaText.Font = New Drawing.Font(.Combo_Shrift.Text, 14, FontStyle.Bold)
                End If
            Else
                If .Check_TextKursiv.CheckState = CheckState.Checked Then
                    .Label_KartinkaNomer.Font = New Drawing.Font(.Combo_Shrift.Text, 12, FontStyle.Italic)
                    .Label_RamkaText.Font = New Drawing.Font(.Combo_Shrift.Text, 14, FontStyle.Italic)
                End If
            End If

            'меняем цвет текста
            .Label_KartinkaNomer.ForeColor = .Picture_TextColor.BackColor
            ' On the number label this colour is replaced further down by ChangeColorBrightness;
            ' only this frame label keeps it unchanged.
            .Label_RamkaText.ForeColor = .Picture_TextColor.BackColor

            'ставим прозрачность подложки и текста
            Dim Prozrachnost As Integer = .Slider_Prozrachnost.Value
            'умнажаем на число прозрачности
            Dim CifraProzr As Integer = 2.55 * Prozrachnost
            'делаем прозрачность обратной
            Dim CifraProtivoProzr As Integer = 255 - CifraProzr

            'ставим подложку под текстом 
            'делаем надпись родительской для картинки фона
            .Label_KartinkaNomer.Parent = .Picture_Kartinka
            ' Slider value 40 gives CifraProzr 102, so the light background (255,224,192) gets
            ' alpha 153. That light background is used when the underlay is off or its colour is
            ' white; otherwise the underlay colour is used as it is. The label was parented to
            ' Picture_Kartinka just above, so a translucent background is drawn over that picture.
            If .Check_Podlojka.Checked = False Or .Picture_PodlojkaColor.BackColor = Color.White Then
                'если надо убрать подложку то ставим светлый цвет с прозрачностью
                .Label_KartinkaNomer.BackColor = Color.FromArgb(CifraProtivoProzr, 255, 224, 192)
            Else
                'если есть подложка то ставим цвет подложки
                .Label_KartinkaNomer.BackColor = .Picture_PodlojkaColor.BackColor
            End If

            'меняем яркость а не затемняем
            .Label_KartinkaNomer.ForeColor = ChangeColorBrightness(.Picture_TextColor.BackColor, Prozrachnost)

            'делаем надпись
            Dim MyString As String = PrefixText & StranicaTextNumber & SuffixText & StranicaTextString
            ' Parts are joined in this order: prefix 'Page ', number 3, suffix ' of ' and total 12
            ' give 'Page 3 of 12'.
            .Label_KartinkaNomer.Text = MyString
            ' Underlay only: the label shows just a line break, so it keeps its background with no
            ' visible text. MyString is kept, but the multi-line branch below is skipped.
            If .Check_OnlyPodlojka.Checked = True Then
                .Label_KartinkaNomer.Text = vbCrLf
            End If
            'если текст с переносами то его обрабатываем
            Dim i As Integer
            Dim TextFinal As String = ""
            If InStr(1, MyString, vbCrLf, vbTextCompare) <> 0 And .Check_OnlyPodlojka.Checked = False Then 'есть знак разделения строк?
                Dim TextArray
                TextArray = Split(MyString, vbCrLf, , vbTextCompare) 'делаем масив
                'находим самую длинную строку
                Dim DlinaMaxStroki As Long
                ' Rejoins the lines with CR LF into TextFinal. Whenever a line is at least as long
                ' as the longest so far, the label shows that line alone and is refreshed; with
                ' equal lengths the later line wins. For the lines A, BBB, CC the label ends the
                ' loop showing BBB, before the full text is put back.
                For i = 0 To UBound(TextArray)
                    If i = 0 Then
                        TextFinal = TextFinal & TextArray(i)
                    Else
                        TextFinal = TextFinal & vbCrLf & TextArray(i)
                    End If
                    If DlinaMaxStroki <= Len(TextArray(i)) Then
                        DlinaMaxStroki = Len(TextArray(i))
                        'объявляем для измерения строки картинки
                        .Label_KartinkaNomer.Text = (TextArray(i))
                        Call .Label_KartinkaNomer.Refresh()
                    End If
                Next i
                'и делаем чтобы там лежал текст с переносами
                .Label_KartinkaNomer.Text = TextFinal
            End If 'текст с переносами

            'и делаем размещение текста в элементе

            Dim ViravText As Integer = 3
            ' 3 marks automatic alignment, where each placement below picks its own. The explicit
            ' choices are ContentAlignment.MiddleLeft, MiddleCenter and MiddleRight (16, 32, 64),
            ' so none of them equals 3, and any of them overrides the per-placement default.
            If FOknoParentNumber.Option_ViravTextAuto.Checked Then
                ViravText = 3 '0011
            End If 'авто
            If FOknoParentNumber.Option_ViravTextLeft.Checked Then
                ViravText = ContentAlignment.MiddleLeft
            End If 'по левому краю
            If FOknoParentNumber.Option_ViravTextCentr.Checked Then
                ViravText = ContentAlignment.MiddleCenter
            End If 'по центру
            If FOknoParentNumber.Option_ViravTextRight.Checked Then
                ViravText = ContentAlignment.MiddleRight
            End If 'по правому краю

            Dim TextX As Integer
            Dim TextY As Integer

            'если выделена галка то делаем по уголкам иначе по центрам сторон

            Dim TextWidth As Integer = .Label_KartinkaNomer.Width
            ' Width and height are read after the text and font were set, so placement uses the
            ' label's current size.
            Dim TextHeight As Integer = .Label_KartinkaNomer.Height

            'делаем разамещение текста по уголкам
            If .Option_TextPositionUgol.Checked Then
                ' Corner mode keeps the label inside the rectangle with a 1-pixel inset. Bottom
                ' right with a 50 by 20 label: X = 40 + 140 - 50 - 1 = 129, Y = 40 + 220 - 20 - 1
                ' = 239.
                If .Option_UgolPravNiz.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleRight
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + PravoeWidth - TextWidth - 1
                    TextY = VerhTop + NizHeight - TextHeight - 1
                    ' Only X and Y are applied; the width and height of 0 are ignored, so the
                    ' label keeps its size.
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolPravCentr.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleRight
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + PravoeWidth - TextWidth - 1
                    ' The divisions give Doubles that are rounded to even on assignment. A label
                    ' 21 high gives 40 + 110 - 10.5 - 1 = 138.5, which is stored as 138.
                    TextY = VerhTop + NizHeight / 2 - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolPravVerh.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleRight
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + PravoeWidth - TextWidth - 1
                    TextY = VerhTop + 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolCentrVerh.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleCenter
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    ' Centred horizontally: a label 50 wide gets X = 40 + 70 - 25 = 85.
                    TextX = LevoeLeft + PravoeWidth / 2 - TextWidth / 2
                    TextY = VerhTop + 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolLevVerh.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleLeft
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + 1
                    TextY = VerhTop + 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolLevCentr.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleLeft
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + 1
                    TextY = VerhTop + NizHeight / 2 - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolLevNiz.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleLeft
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + 1
                    TextY = VerhTop + NizHeight - TextHeight - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolCentrNiz.Checked Then
                    .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleCenter
                    If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                    TextX = LevoeLeft + PravoeWidth / 2 - TextWidth / 2
                    TextY = VerhTop + NizHeight - TextHeight - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
            Else 'раземещение текста по сторонам
                ' Side mode centres the label on the rectangle's corner or edge midpoint, so about
                ' half of it lies outside. The alignment is set once for every position.
                .Label_KartinkaNomer.TextAlign = ContentAlignment.MiddleCenter
                If ViravText <> 3 Then .Label_KartinkaNomer.TextAlign = ViravText
                If .Option_UgolPravNiz.Checked Then
                    ' Bottom right with a 50 by 20 label: X = 40 + 140 - 25 = 155, Y = 40 + 220 -
                    ' 10 - 1 = 249.
                    TextX = LevoeLeft + PravoeWidth - TextWidth / 2
                    TextY = VerhTop + NizHeight - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolPravCentr.Checked Then
                    TextX = LevoeLeft + PravoeWidth - TextWidth / 2
                    TextY = VerhTop + NizHeight / 2 - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolPravVerh.Checked Then
                    TextX = LevoeLeft + PravoeWidth - TextWidth / 2
                    ' On the top edge the label rises above it: a label 20 high gets Y = 40 - 10 -
                    ' 1 = 29.
                    TextY = VerhTop - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolCentrVerh.Checked Then
                    TextX = LevoeLeft + PravoeWidth / 2 - TextWidth / 2
                    TextY = VerhTop - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolLevVerh.Checked Then
                    ' On the left edge, a label 50 wide gets X = 40 - 25 = 15.
                    TextX = LevoeLeft - TextWidth / 2
                    TextY = VerhTop - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolLevCentr.Checked Then
                    TextX = LevoeLeft - TextWidth / 2
                    TextY = VerhTop + NizHeight / 2 - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolLevNiz.Checked Then
                    TextX = LevoeLeft - TextWidth / 2
                    TextY = VerhTop + NizHeight - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
                If .Option_UgolCentrNiz.Checked Then
                    TextX = LevoeLeft + PravoeWidth / 2 - TextWidth / 2
                    TextY = VerhTop + NizHeight - TextHeight / 2 - 1
                    .Label_KartinkaNomer.SetBounds(TextX, TextY, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                End If
            End If

        End With
    End Sub

    'функции смены яркости
    Function ChangeColorBrightness(ByVal color As Color, ByVal correctionFactor As Double) As Color
        ' A negative factor darkens the colour by scaling each channel by 1 + factor/100. A
        ' positive factor moves each channel that percentage of the way to 255. Alpha is kept.
        ' Factors outside -100 to 100 push channels outside 0 to 255, which Color.FromArgb rejects
        ' with an exception.
        Dim red As Integer = color.R
        Dim green As Integer = color.G
        Dim blue As Integer = color.B

        If (correctionFactor < 0) Then
            correctionFactor = 1 + (correctionFactor / 100)
            ' Factor -20 scales by 0.8, so red 201 gives 160.8, which is stored as 161.
            red = red * correctionFactor
            green = green * correctionFactor
            blue = blue * correctionFactor
        Else
            ' Factor 40 with red 100: (255 - 100) * 40 / 100 = 62, plus 100 gives 162.
            red = (255 - red) * correctionFactor / 100 + red
            green = (255 - green) * correctionFactor / 100 + green
            blue = (255 - blue) * correctionFactor / 100 + blue
        End If

        Return Color.FromArgb(color.A, red, green, blue)
    End Function

End Module
