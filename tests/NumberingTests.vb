Imports System.Diagnostics
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Runs the Number panel end to end and reads the numbered files back as text. RunNumber writes one
''' generated PDF per page count, lists them, and sends output to a separate folder. It resets the
''' panel to plain "Page N" numbering, then lets each test's Setup change it just before Start,
''' which also lets a test hook events or spoil a file after the list is filled. PageTexts splits
''' pdftotext output per page, so each test can check which page shows which number: Roman numerals,
''' even pages, numbering across files, totals, Stop, and failures on bad input.
''' </summary>
<Collection("App")>
Public Class NumberingTests

    ' Sets the Number panel to plain bottom-right numbering "Page N", lets Setup change it, saves into a new folder,
    ' presses Start and returns the written files' paths.
    Private Shared Function RunNumber(ByVal Setup As Action(Of Global.NumberPDF.FOknoParentNumber), ParamArray Pages() As Integer) As String()
        Dim Dir As String = TestApp.NewDir(), Folder As String = TestApp.NewDir()
        ' Inputs are named a.pdf, b.pdf and so on by position, ChrW(97) being "a", and the
        ' returned paths keep those names inside Folder.
        Dim Names As String() = Pages.Select(Function(n, i) Path.Combine(Dir, ChrW(97 + i) & ".pdf")).ToArray()
        For i As Integer = 0 To Pages.Length - 1
            TestApp.MakePdf(Names(i), Pages(i))
        Next
        TestApp.AddFiles(Names)
        TestApp.Forms.FOknoNumberPDF.Option_SaveFolder.Checked = True
        TestApp.Forms.FOknoNumberPDF.Text_FolderSaveKuda.Text = Folder
        With TestApp.Forms.FOknoParentNumber
            ' SubStartForm comes first, so the fixed values below, not whatever earlier tests
            ' left, are in place when Setup runs.
            .SubStartForm()
            .Option_FileAll.Checked = True
            .Option_AllPage.Checked = True
            .Check_ViborPage.Checked = False
            .Text_ListStart.Text = ""
            .Text_ListEnd.Text = ""
            .Text_PrefixText.Text = "Page "
            .Text_SuffixText.Text = ""
            .Text_StartNomer.Text = "1"
            .Text_IntervalNomer.Text = "1"
            .Check_VpisatNumberPage.Checked = True
            .Check_VsegoStranic.Checked = False
            .Option_StartVkazdomFile.Checked = True
            .Option_TipTextArabic.Checked = True
            .Option_UgolPravNiz.Checked = True
            .Option_TextPositionUgol.Checked = True
            .Check_Podlojka.Checked = False
            .Check_Ramka.Checked = False
            .Check_OnlyPodlojka.Checked = False
            ' Setup runs after AddFiles, so anything it does to the grid or the files happens to
            ' an already listed set.
            Setup(TestApp.Forms.FOknoParentNumber)
            .Button_Start.PerformClick()
        End With
        Return Names.Select(Function(n) Path.Combine(Folder, Path.GetFileName(n))).ToArray()
    End Function

    ' The text of each page (pdftotext -layout), first page first.
    Private Shared Function PageTexts(ByVal FileName As String) As String()
        ' pdftotext ends each page with a form feed, ChrW(12), so element 0 is page 1; a trailing
        ' empty element may follow the last page.
        Return TestApp.PdfText(FileName).Split(ChrW(12))
    End Function

    <Fact>
    Public Sub PrefixNumbersEveryPageAtBottomRight()
        TestApp.Run(Sub()
                        Dim FileName As String = RunNumber(Sub(f) f.Text_SuffixText.Text = "", 3)(0)
                        Dim Pages As String() = PageTexts(FileName)
                        For i As Integer = 1 To 3
                            ' Numbering starts at 1 and steps by 1 on every one of the three
                            ' pages.
                            Assert.Contains("Page " & i, Pages(i - 1))
                        Next
                        ' pdftotext -bbox: the word "Page" on page 1 lies in the bottom-right corner (of 595 x 842 pt)
                        Dim Info As New ProcessStartInfo("pdftotext", "-bbox -l 1 """ & FileName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                        ' Only page 1 is read (-l 1). pdftotext measures from the top-left, so
                        ' xMin over 450 and yMin over 750 on a 595 x 842 page place the word in
                        ' the bottom-right corner.
                        Dim Word As Match = Regex.Match(Process.Start(Info).StandardOutput.ReadToEnd(), "xMin=""([\d.]+)"" yMin=""([\d.]+)""[^>]*>Page<")
                        Assert.True(Double.Parse(Word.Groups(1).Value, Globalization.CultureInfo.InvariantCulture) > 450, Word.Value)
                        Assert.True(Double.Parse(Word.Groups(2).Value, Globalization.CultureInfo.InvariantCulture) > 750, Word.Value)
                    End Sub)
    End Sub

    <Fact>
    Public Sub RomanStartIntervalOnEvenPages()
        TestApp.Run(Sub()
                        Dim Pages As String() = PageTexts(RunNumber(Sub(f)
                                                                        f.Option_TipTextRim.Checked = True
                                                                        ' With only even pages numbered, start 5 and step 2,
                                                                        ' page 2 shows V and page 4 shows VII, while pages 1
                                                                        ' and 3 get no text.
                                                                        f.Option_ChetniePage.Checked = True
                                                                        f.Text_StartNomer.Text = "5"
                                                                        f.Text_IntervalNomer.Text = "2"
                                                                    End Sub, 4)(0))
                        Assert.DoesNotContain("Page", Pages(0))
                        Assert.Contains("Page V", Pages(1))
                        Assert.DoesNotContain("Page", Pages(2))
                        Assert.Contains("Page VII", Pages(3))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AcrossFilesAndRestartedWithPageCount()
        TestApp.Run(Sub()
                        ' Option_StartSkvoznoi carries numbering across files, so the second
                        ' two-page file continues with 3 and 4.
                        Dim Files As String() = RunNumber(Sub(f) f.Option_StartSkvoznoi.Checked = True, 2, 2)
                        Assert.Contains("Page 3", PageTexts(Files(1))(0))
                        Assert.Contains("Page 4", PageTexts(Files(1))(1))
                        ' The second run keeps the per-file restart and adds the total: each file
                        ' counts from 1 and shows its own page count after " of ".
                        Files = RunNumber(Sub(f)
                                              f.Text_SuffixText.Text = " of "
                                              f.Check_VsegoStranic.Checked = True
                                          End Sub, 2, 3)
                        Assert.Contains("Page 1 of 2", PageTexts(Files(0))(0))
                        Assert.Contains("Page 1 of 3", PageTexts(Files(1))(0))
                        Assert.Contains("Page 3 of 3", PageTexts(Files(1))(2))
                    End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRun()
        TestApp.Run(Sub()
                        Dim Grid As DataGridView = TestApp.Forms.FOknoNumberPDF.Tablica
                        ' Stop is pressed as soon as the run selects the second file.
                        Dim PressStop As EventHandler = Sub(s, e)
                                                            ' Stop is pressed only on a selection change to row
                                                            ' 1, the second file.
                                                            If Grid.CurrentCell IsNot Nothing AndAlso Grid.CurrentCell.RowIndex = 1 Then TestApp.Forms.FOknoParentNumber.Button_Stop.PerformClick()
                                                        End Sub
                        ' The handler is added inside Setup, after the files are listed, so
                        ' filling the grid cannot trigger Stop early.
                        Dim Files As String() = RunNumber(Sub(f) AddHandler Grid.SelectionChanged, PressStop, 2, 2)
                        RemoveHandler Grid.SelectionChanged, PressStop
                        Assert.True(File.Exists(Files(0)))
                        ' The first file is finished and written; the second never is.
                        Assert.False(File.Exists(Files(1)))
                    End Sub)
    End Sub

    <Fact>
    Public Sub FontActionAfterNumberingShowsNoMessagePerStep()
        TestApp.Run(Sub()
                        Dim Check As CheckBox = TestApp.Forms.FOknoParentNastroika.Check_DeystvieZamenaFont
                        Dim Was As Boolean = Check.Checked
                        ' Check_DeystvieZamenaFont is switched on for this run and put back to its
                        ' prior state afterwards.
                        Check.Checked = True
                        TestApp.Messages.Clear()
                        Dim FileName As String = RunNumber(Sub(f) f.Text_SuffixText.Text = "", 1)(0)
                        Check.Checked = Was
                        ' The run must leave no messages and still write the number text.
                        Assert.Empty(TestApp.Messages)
                        Assert.Contains("Page 1", TestApp.PdfText(FileName))
                    End Sub)
    End Sub

    <Fact>
    Public Sub EmptyListAndUnreadableFile()
        TestApp.Run(Sub()
                        ' Rows are cleared directly, so Start sees an empty list and reports
                        ' MSG0013.
                        TestApp.Forms.FOknoNumberPDF.Tablica.Rows.Clear()
                        TestApp.Messages.Clear()
                        TestApp.Forms.FOknoParentNumber.SubStartForm()
                        TestApp.Forms.FOknoParentNumber.Button_Start.PerformClick()
                        Assert.Contains(TestApp.Forms.FOknoNumberPDF.MSG0013.Text, TestApp.Messages)
                        TestApp.Messages.Clear()
                        ' the first file is spoilt after it has been listed
                        Dim Files As String() = RunNumber(Sub(f) File.WriteAllText(TestApp.Forms.FOknoNumberPDF.Tablica.Item(3, 0).Value, "not a pdf"), 1, 1)
                        Assert.Contains(TestApp.Messages, Function(m) m.Contains(TestApp.Forms.FOknoNumberPDF.MSG0015.Text))
                        ' The unreadable file reports MSG0015 and gets no output, while the run
                        ' carries on to number the second file.
                        Assert.False(File.Exists(Files(0)))
                        Assert.Contains("Page 1", TestApp.PdfText(Files(1)))
                    End Sub)
    End Sub

End Class
