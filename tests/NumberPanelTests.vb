Imports Xunit

''' <summary>
''' Checks the Number panel's controls: the selections it starts with, the preview label as prefix,
''' start number and numeral style change, and that two profiles each bring their own settings back.
''' The preview and profile tests end by putting the prefix, start and style back (and by reloading
''' NumberTestA), so later tests see the panel as it started.
''' </summary>
<Collection("App")>
Public Class NumberPanelTests

    <Fact>
    Public Sub PanelComesUpWithStartupSelections()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoParentNumber
                            Assert.Equal(0, .Combo_EdIzmerenia.SelectedIndex)
                            Assert.Equal(9, .Combo_RamkaTolshina.SelectedIndex)
                            Assert.Equal("1", .Combo_RamkaTolshina.Text)
                            ' The encoding combo may start on either index 4 or 5.
                            Assert.Contains(.Combo_CodirovkaText.SelectedIndex, {4, 5})
                            Assert.True(.Option_FileAll.Checked AndAlso .Option_UgolPravNiz.Checked AndAlso .Option_TipTextArabic.Checked)
                        End With
                    End Sub)
    End Sub

    <Fact>
    Public Sub PreviewLabelFollowsPrefixStartAndNumerals()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoParentNumber
                            ' The page total is switched off and the suffix emptied, so the
                            ' preview shows only the prefix and the number.
                            .Check_VsegoStranic.Checked = False
                            .Text_SuffixText.Text = ""
                            .Text_PrefixText.Text = "p"
                            .Text_StartNomer.Text = "4"
                            ' The corner option is clicked after the text changes, and the preview
                            ' then reflects them.
                            .Option_UgolPravNiz.PerformClick()
                            Assert.Equal("p4", .Label_KartinkaNomer.Text)
                            .Option_TipTextRim.Checked = True
                            ' Start number 4 becomes IV in Roman numerals and, below, D in the
                            ' letter style, the fourth letter.
                            Assert.Equal("pIV", .Label_KartinkaNomer.Text)
                            .Option_TipTextBukva.Checked = True
                            Assert.Equal("pD", .Label_KartinkaNomer.Text)
                            ' A prefix over two lines keeps its line break in the preview.
                            .Text_PrefixText.Text = "a" & vbCrLf & "p"
                            .Option_UgolPravNiz.PerformClick()
                            Assert.Equal("a" & vbCrLf & "pD", .Label_KartinkaNomer.Text)
                            .Text_PrefixText.Text = ""
                            .Text_StartNomer.Text = "1"
                            .Option_TipTextArabic.Checked = True
                        End With
                    End Sub)
    End Sub

    <Fact>
    Public Sub SettingsComeBackWithTheirProfile()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoParentNumber
                            .Option_TipTextArabic.Checked = True
                            .Text_PrefixText.Text = ""
                            .Combo_RamkaTolshina.SelectedIndex = 9
                            .Picture_TextColor.BackColor = System.Drawing.Color.Black
                            ' NumberTestA holds Arabic numbering, an empty prefix, index 9 and
                            ' black text; NumberTestB below holds Roman numbering, "p-", index 3,
                            ' 40 on the slider and blue text.
                            Global.NumberPDF.SubSaveProfil("NumberTestA")
                            .Option_TipTextRim.Checked = True
                            .Text_PrefixText.Text = "p-"
                            .Combo_RamkaTolshina.SelectedIndex = 3
                            .Slider_Prozrachnost.Value = 40
                            .Picture_TextColor.BackColor = System.Drawing.Color.Blue
                            Global.NumberPDF.SubSaveProfil("NumberTestB")
                            Global.NumberPDF.SubGetProfil("NumberTestA", False)
                            Assert.True(.Option_TipTextArabic.Checked)
                            Assert.Equal("", .Text_PrefixText.Text)
                            Assert.Equal(9, .Combo_RamkaTolshina.SelectedIndex)
                            ' Colours are compared by ToArgb because Color equality also compares
                            ' names, so a known colour and the same colour read back from a
                            ' profile could otherwise differ.
                            Assert.Equal(System.Drawing.Color.Black.ToArgb, .Picture_TextColor.BackColor.ToArgb)
                            Global.NumberPDF.SubGetProfil("NumberTestB", False)
                            Assert.True(.Option_TipTextRim.Checked)
                            Assert.Equal("p-", .Text_PrefixText.Text)
                            Assert.Equal(3, .Combo_RamkaTolshina.SelectedIndex)
                            Assert.Equal(40, .Slider_Prozrachnost.Value)
                            Assert.Equal(System.Drawing.Color.Blue.ToArgb, .Picture_TextColor.BackColor.ToArgb)
                            ' Loading B also sets PDFRGBTextColor from the blue colour: 255 of 255
                            ' in the blue channel gives 1.0, and 0 in red gives 0.0.
                            Assert.Equal(1.0, Global.NumberPDF.PDFRGBTextColor.Blue)
                            Assert.Equal(0.0, Global.NumberPDF.PDFRGBTextColor.Red)
                            ' NumberTestA is loaded last to leave the panel as it was.
                            Global.NumberPDF.SubGetProfil("NumberTestA", False)
                        End With
                    End Sub)
    End Sub
End Class
