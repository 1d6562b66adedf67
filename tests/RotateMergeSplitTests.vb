Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

<Collection("App")>
Public Class RotateMergeSplitTests

    ''' <summary>
    ''' Opens the file in Import mode and joins each page's Rotate value with commas. A three-page
    ''' file with only page 2 turned by 90 gives "0,90,0". The Using block releases the file before
    ''' the caller moves on.
    ''' </summary>
    Private Shared Function Rotations(ByVal FileName As String) As String
        Using Document As PdfDocument = PdfReader.Open(FileName, PdfDocumentOpenMode.Import)
            Return String.Join(",", Document.Pages.Cast(Of PdfPage)().Select(Function(p) p.Rotate))
        End Using
    End Function

    ''' <summary>
    ''' Joins each page's width in points, converted to an integer by CInt. MakePdf gives each
    ''' source file its own width, so a list such as "300,300,400" shows which source every merged
    ''' page came from and in what order.
    ''' </summary>
    Private Shared Function Widths(ByVal FileName As String) As String
        Using Document As PdfDocument = PdfReader.Open(FileName, PdfDocumentOpenMode.Import)
            Return String.Join(",", Document.Pages.Cast(Of PdfPage)().Select(Function(p) CInt(p.Width.Point)))
        End Using
    End Function

    ''' <summary>
    ''' Lists only files, not subfolders, directly inside the folder, sorted with the default string
    ''' comparison. The tests expect that order to place "a(1).pdf" before "a.pdf". An empty folder
    ''' gives the empty string.
    ''' </summary>
    Private Shared Function Names(ByVal Folder As String) As String
        Return String.Join(",", Directory.GetFiles(Folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
    End Function

    ' Saves into a new folder through the main window's "folder" option; returns it.
    Private Shared Function SaveFolder() As String
        Dim Folder As String = TestApp.NewDir()
        ' The option and the path are set on the main window before any panel's Start is pressed.
        ' Every run then writes into this fresh, empty folder, so Names reports exactly what that
        ' test produced.
        TestApp.Forms.FOknoNumberPDF.Option_SaveFolder.Checked = True
        TestApp.Forms.FOknoNumberPDF.Text_FolderSaveKuda.Text = Folder
        Return Folder
    End Function

    ''' <summary>
    ''' Page 2 of a three-page file is rotated by 90 twice in a row. Each run is expected to start
    ''' from the untouched source, so both outputs read 0,90,0 rather than one of them reading
    ''' 0,180,0. Because "a.pdf" already exists beside the source, the outputs take the numbered
    ''' names a(1).pdf and then a(2).pdf.
    ''' </summary>
    <Fact>
    Public Sub RotatePage2By90NextToFileTwice()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        Dim Source As String = TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 3)
                        TestApp.AddFiles(Source)
                        ' Set on the main window rather than on the rotate panel; the assertions
                        ' below expect the outputs in Dir, beside the source.
                        TestApp.Forms.FOknoNumberPDF.Option_SaveVozle.Checked = True
                        With TestApp.Forms.FOknoParentRotate
                            .SubStartForm()
                            .Option_FileActiv.Checked = True
                            .Option_ViborPage.Checked = True
                            .Text_ViborPage.Text = "2"
                            .Option_UgolRotate90.Checked = True
                            .Button_Start.PerformClick()
                            ' The second click runs on the same, unchanged table. Since a(1).pdf
                            ' now exists, the run is expected to pick a(2).pdf instead of
                            ' overwriting it.
                            .Button_Start.PerformClick()
                        End With
                        Assert.Equal("a(1).pdf,a(2).pdf,a.pdf", Names(Dir))
                        Assert.Equal("0,90,0", Rotations(Path.Combine(Dir, "a(1).pdf")))
                        Assert.Equal("0,90,0", Rotations(Path.Combine(Dir, "a(2).pdf")))
                        Assert.Equal("0,0,0", Rotations(Source))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Two sources with different page counts, 2 and 3, check that the rotation reaches every page
    ''' of every listed file. The outputs keep their source names because the save folder starts
    ''' empty.
    ''' </summary>
    <Fact>
    Public Sub RotateAllPagesOfTwoFilesBy180()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 2), TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), 3))
                        Dim Folder As String = SaveFolder()
                        With TestApp.Forms.FOknoParentRotate
                            .SubStartForm()
                            .Option_FileAll.Checked = True
                            .Option_AllPage.Checked = True
                            .Option_UgolRotate180.Checked = True
                            .Button_Start.PerformClick()
                        End With
                        Assert.Equal("180,180", Rotations(Path.Combine(Folder, "a.pdf")))
                        Assert.Equal("180,180,180", Rotations(Path.Combine(Folder, "b.pdf")))
                    End Sub)
    End Sub

    ''' <summary>
    ''' One loop runs the same empty-table check on the rotate, merge and split panels.
    ''' </summary>
    <Fact>
    Public Sub EmptyListShowsMSG0013()
        TestApp.Run(Sub()
                        TestApp.Forms.FOknoNumberPDF.Tablica.Rows.Clear()
                        For Each Start As Button In {TestApp.Forms.FOknoParentRotate.Button_Start, TestApp.Forms.FOknoParentMerge.Button_Start, TestApp.Forms.FOknoParentSplit.Button_Start}
                            ' Cleared on each pass so that a message left over from one panel
                            ' cannot satisfy the next panel's assertion.
                            TestApp.Messages.Clear()
                            ' Casting to Object makes the SubStartForm call late-bound, so one
                            ' loop can call it on three different form types.
                            CType(Start.FindForm(), Object).SubStartForm()
                            Start.PerformClick()
                            ' The dialog is closed by TestApp's timer, which records its text.
                            ' That text is compared with the Text of MSG0013 on the main window.
                            Assert.Contains(TestApp.Forms.FOknoNumberPDF.MSG0013.Text, TestApp.Messages)
                        Next
                    End Sub)
    End Sub

    ''' <summary>
    ''' The widths 300 and 400 tag the pages of a.pdf and b.pdf. "300,300,300,400,400" means a.pdf's
    ''' three pages come first and b.pdf's two follow, which is table order. The two runs use the
    ''' two algorithm options, and both outputs must match. The second run gets Merge(1).pdf because
    ''' Merge.pdf already exists.
    ''' </summary>
    <Fact>
    Public Sub MergeInListOrderTwiceGivesNewName()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 3, 300), TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), 2, 400))
                        Dim Folder As String = SaveFolder()
                        With TestApp.Forms.FOknoParentMerge
                            .SubStartForm()
                            .Option_AllFile.Checked = True
                            .Option_AlgoritmStandart.Checked = True
                            .Button_Start.PerformClick()
                            .Option_AlgoritmFast.Checked = True
                            .Button_Start.PerformClick()
                        End With
                        Assert.Equal("Merge(1).pdf,Merge.pdf", Names(Folder))
                        Assert.Equal("300,300,300,400,400", Widths(Path.Combine(Folder, "Merge.pdf")))
                        Assert.Equal("300,300,300,400,400", Widths(Path.Combine(Folder, "Merge(1).pdf")))
                    End Sub)
    End Sub

    ''' <summary>
    ''' With Option_ViborFile, the text "1,3" picks rows 1 and 3 of the table, so b.pdf (width 400)
    ''' is left out. a.pdf's single 300-wide page followed by c.pdf's two 500-wide pages gives
    ''' "300,500,500".
    ''' </summary>
    <Fact>
    Public Sub MergeOnlyListedRows()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 1, 300), TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), 1, 400), TestApp.MakePdf(Path.Combine(Dir, "c.pdf"), 2, 500))
                        Dim Folder As String = SaveFolder()
                        With TestApp.Forms.FOknoParentMerge
                            .SubStartForm()
                            .Option_ViborFile.Checked = True
                            .Text_ViborPage.Text = "1,3"
                            .Button_Start.PerformClick()
                        End With
                        Assert.Equal("300,500,500", Widths(Path.Combine(Folder, "Merge.pdf")))
                    End Sub)
    End Sub

    ' A file-name cell that presses the Merge panel's Stop the first time the armed cell is read.
    Private Class StopCell
        Inherits DataGridViewTextBoxCell
        ''' <summary>
        ''' Set only after the grid has been refreshed and pumped, so reads made while painting do
        ''' not fire it. It is cleared before the click, so Stop is pressed once even if the same
        ''' code reads the cell again.
        ''' </summary>
        Public Armed As Boolean
        ''' <summary>
        ''' Stop is clicked from inside the read, in the middle of whatever code is walking the
        ''' table. The real value is still returned afterwards, so that code carries on normally up
        ''' to its own stop check.
        ''' </summary>
        Protected Overrides Function GetValue(ByVal rowIndex As Integer) As Object
            If Armed Then
                Armed = False
                TestApp.Forms.FOknoParentMerge.Button_Stop.PerformClick()
            End If
            Return MyBase.GetValue(rowIndex)
        End Function
    End Class

    ''' <summary>
    ''' Stop is pressed while the merge is still reading the file list. The stopped run must write
    ''' nothing and hide the progress bar. A second merge over a fresh list holding only c.pdf must
    ''' then produce a single 500-wide page, showing that nothing from the stopped run was carried
    ''' over.
    ''' </summary>
    <Fact>
    Public Sub MergeStoppedWhileListingLeavesNothingForTheNextMerge()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 1, 300), TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), 1, 400))
                        Dim Folder As String = SaveFolder()
                        Dim Grid As DataGridView = TestApp.Forms.FOknoNumberPDF.Tablica
                        ' Item(1, 1) is column 1 of row 1, the file-name cell of the second file,
                        ' b.pdf. The new cell starts with that same value before it replaces the
                        ' original cell.
                        Dim Cell As New StopCell With {.Value = Grid.Item(1, 1).Value}
                        Grid.Rows(1).Cells(1) = Cell
                        ' Painting reads the cell here, while it is still unarmed, so the first
                        ' armed read can only come from the merge.
                        Grid.Refresh()
                        Application.DoEvents()
                        Cell.Armed = True
                        With TestApp.Forms.FOknoParentMerge
                            .SubStartForm()
                            .Option_AllFile.Checked = True
                            .Button_Start.PerformClick()
                            ' False proves the merge really read the armed cell and pressed Stop.
                            Assert.False(Cell.Armed)
                            Assert.Equal("", Names(Folder))
                            Assert.False(TestApp.Forms.FOknoNumberPDF.ProgressBar.Visible)
                            ' AddFiles clears the table, so the StopCell row is gone before the
                            ' second run.
                            TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "c.pdf"), 1, 500))
                            .Button_Start.PerformClick()
                        End With
                        Assert.Equal("500", Widths(Path.Combine(Folder, "Merge.pdf")))
                    End Sub)
    End Sub

    ''' <summary>
    ''' The language is switched to "jap" only around the first click and restored straight after.
    ''' The merged file must still land in the chosen save folder. For the second run, a directory
    ''' blocks the next free name, and the job-done message must not be reported for that failed
    ''' write.
    ''' </summary>
    <Fact>
    Public Sub MergeInJapaneseKeepsFolderAndFailedMergeIsNotReportedDone()
        TestApp.Run(Sub()
                        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(TestApp.NewDir(), "a.pdf"), 1))
                        Dim Folder As String = SaveFolder()
                        Dim Lang As String = Global.NumberPDF.ModulAPIPublic.LangPrograma
                        With TestApp.Forms.FOknoParentMerge
                            .SubStartForm()
                            .Option_AllFile.Checked = True
                            .Option_AlgoritmStandart.Checked = True
                            Global.NumberPDF.ModulAPIPublic.LangPrograma = "jap"
                            .Button_Start.PerformClick()
                            Global.NumberPDF.ModulAPIPublic.LangPrograma = Lang
                            Assert.Equal("Merge.pdf", Names(Folder))
                            ' the next free name is taken by a folder, so the merged file can't be written
                            Directory.CreateDirectory(Path.Combine(Folder, "Merge(1).pdf"))
                            ' Turned on only for the failing run and switched off again, because
                            ' TestApp disables it at start-up and later tests rely on that.
                            TestApp.Forms.FOknoParentNastroika.Check_ShowMsgJob.Checked = True
                            TestApp.Messages.Clear()
                            .Button_Start.PerformClick()
                            TestApp.Forms.FOknoParentNastroika.Check_ShowMsgJob.Checked = False
                        End With
                        Assert.DoesNotContain(TestApp.Forms.FOknoNumberPDF.MSG0021.Text, TestApp.Messages)
                    End Sub)
    End Sub

    ''' <summary>
    ''' Saves the merge panel's state under the profile "mergetest", changes every saved control to
    ''' a different value, then loads the profile. The page list and both radio choices must come
    ''' back as saved.
    ''' </summary>
    <Fact>
    Public Sub MergeSettingsComeBackFromProfile()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoParentMerge
                            .Option_ViborFile.Checked = True
                            .Text_ViborPage.Text = "2-4"
                            .Option_AlgoritmStandart.Checked = True
                            Global.NumberPDF.FOknoNumberPDFModulProfil.SubSaveProfil("mergetest")
                            .Option_AllFile.Checked = True
                            .Text_ViborPage.Text = ""
                            .Option_AlgoritmFast.Checked = True
                            Global.NumberPDF.FOknoNumberPDFModulProfil.SubGetProfil("mergetest", False)
                            Assert.True(.Option_ViborFile.Checked AndAlso .Option_AlgoritmStandart.Checked)
                            Assert.Equal("2-4", .Text_ViborPage.Text)
                        End With
                    End Sub)
    End Sub

    ' Splits a new "a.pdf" into the subfolder named after the file; returns that subfolder.
    Private Shared Function RunSplit(ByVal Source As String, ByVal Way As RadioButton, ByVal OneFile As Boolean) As String
        TestApp.AddFiles(Source)
        ' Pressed on the main window before the save option and the split panel's settings are
        ' chosen.
        TestApp.Forms.FOknoNumberPDF.Button_Split.PerformClick()
        TestApp.Forms.FOknoNumberPDF.Option_SaveSubFolderNameFile.Checked = True
        With TestApp.Forms.FOknoParentSplit
            .SubStartForm()
            .Option_FileActiv.Checked = True
            .Option_AllPage.Checked = True
            Way.Checked = True
            .Check_SplitOneFile.Checked = OneFile
            .Text_ProcentPicselPage.Text = "0.005"
            .Button_Start.PerformClick()
        End With
        ' The path is built by the test, not read from the program: it is the source's folder plus
        ' "a". That matches only sources named a.pdf.
        Return Path.Combine(Path.GetDirectoryName(Source), "a")
    End Function

    ''' <summary>
    ''' Each page of a four-page file becomes its own file, a_1 to a_4. a_3.pdf having one page that
    ''' shows "P3" confirms that the pages kept their order.
    ''' </summary>
    <Fact>
    Public Sub SplitEachPage()
        TestApp.Run(Sub()
                        Dim Folder As String = RunSplit(TestApp.MakePdf(Path.Combine(TestApp.NewDir(), "a.pdf"), 4), TestApp.Forms.FOknoParentSplit.Option_SplitOtdelnoPage, False)
                        Assert.Equal("a_1.pdf,a_2.pdf,a_3.pdf,a_4.pdf", Names(Folder))
                        Assert.Equal(1, TestApp.PageCount(Path.Combine(Folder, "a_3.pdf")))
                        Assert.Contains("P3", TestApp.PdfText(Path.Combine(Folder, "a_3.pdf")))
                    End Sub)
    End Sub

    ''' <summary>
    ''' With Check_SplitOneFile on, the odd pages 1 and 3 go into a single a_1.pdf. The two-page
    ''' count and the text order, P1 before P3 with no P2, check both which pages were picked and
    ''' their order.
    ''' </summary>
    <Fact>
    Public Sub SplitOddPagesIntoOneFile()
        TestApp.Run(Sub()
                        Dim Folder As String = RunSplit(TestApp.MakePdf(Path.Combine(TestApp.NewDir(), "a.pdf"), 4), TestApp.Forms.FOknoParentSplit.Option_SplitNeChetniePage, True)
                        Assert.Equal("a_1.pdf", Names(Folder))
                        Dim Text As String = TestApp.PdfText(Path.Combine(Folder, "a_1.pdf"))
                        Assert.Equal(2, TestApp.PageCount(Path.Combine(Folder, "a_1.pdf")))
                        Assert.True(Text.IndexOf("P1") >= 0 AndAlso Text.IndexOf("P1") < Text.IndexOf("P3") AndAlso Not Text.Contains("P2"))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Page index 2 of a five-page file is replaced by a page with no content, giving P1, P2,
    ''' blank, P4, P5. Expecting two files of two pages each, with P5 in the second, means the blank
    ''' page splits the file and appears in neither output.
    ''' </summary>
    <Fact>
    Public Sub SplitAtBlankPage()
        TestApp.Run(Sub()
                        Dim Source As String = TestApp.MakePdf(Path.Combine(TestApp.NewDir(), "a.pdf"), 5)
                        Using Document As PdfDocument = PdfReader.Open(Source, PdfDocumentOpenMode.Modify)
                            Document.Pages.RemoveAt(2)
                            ' InsertPage puts a new empty page at the same index the removed page
                            ' had.
                            Document.InsertPage(2)
                            Document.Save(Source)
                        End Using
                        Dim Folder As String = RunSplit(Source, TestApp.Forms.FOknoParentSplit.Option_SplitPustoiPage, False)
                        Assert.Equal("a_1.pdf,a_2.pdf", Names(Folder))
                        Assert.Equal(2, TestApp.PageCount(Path.Combine(Folder, "a_1.pdf")))
                        Assert.Contains("P5", TestApp.PdfText(Path.Combine(Folder, "a_2.pdf")))
                        Assert.Equal(2, TestApp.PageCount(Path.Combine(Folder, "a_2.pdf")))
                    End Sub)
    End Sub

End Class
