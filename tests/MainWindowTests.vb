Imports System.Reflection

''' <summary>
''' Drives the main window inside TestApp.Run, pressing its buttons and menu items and reading the
''' Tablica grid back; Column flattens one grid column into strings for order checks. The tests
''' cover adding files, folders and drops, refusing a non-PDF, and moving and deleting rows with
''' renumbering. They also check which panels and save options the tool buttons show, switching and
''' deleting profiles, the About window and Exit, the numeric row comparer and the thumbnail.
''' Several tests put shared state back at the end (TestApp.Answer, ExitProgram, the sub-folder
''' text) so later tests in the same collection start from the same values.
''' </summary>
<Collection("App")>
Public Class MainWindowTests

    ''' <summary>
    ''' Cells are read with CStr, so an empty cell becomes an empty string, and the array follows
    ''' the grid's row order.
    ''' </summary>
    Private Shared Function Column(ByVal Index As Integer) As String()
        Return TestApp.Forms.FOknoNumberPDF.Tablica.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(Index).Value)).ToArray()
    End Function

    <Fact>
    Public Sub AddFilesFolderAndDrop()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        Dim A As String = TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 2)
                        TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), 3)
                        File.WriteAllText(Path.Combine(Dir, "note.txt"), "x")
                        Directory.CreateDirectory(Path.Combine(Dir, "sub"))
                        Dim C As String = TestApp.MakePdf(Path.Combine(Dir, "sub", "c.pdf"), 1)
                        ' With Check_IgnorDublicatNameFile checked, a.pdf, which is already
                        ' listed, must not be listed again by the folder adds below.
                        TestApp.Forms.FOknoParentNastroika.Check_IgnorDublicatNameFile.Checked = True
                        TestApp.Messages.Clear()
                        With TestApp.Forms.FOknoNumberPDF
                            .Button_DeleteAll.PerformClick()
                            ' TestApp.Answer is set before each button that asks for a path.
                            TestApp.Answer = A
                            .Button_VibratFaili.PerformClick()
                            ' The first row holds its number, the file name, the page count 2 and
                            ' the full path, in columns 0 to 3.
                            Assert.Equal({"1", "a.pdf", "2", A}, Enumerable.Range(0, 4).Select(Function(i) CStr(.Tablica.Item(i, 0).Value)).ToArray())
                            TestApp.Answer = Dir
                            .Check_VlozeniiPapki.Checked = False
                            .MnuAddFolder.PerformClick()
                            ' Without Check_VlozeniiPapki only the top folder is read: note.txt is
                            ' skipped as not a PDF, and sub\c.pdf is not reached.
                            Assert.Equal({"a.pdf", "b.pdf"}, Column(1))
                            .Check_VlozeniiPapki.Checked = True
                            .Button_DobavitPapku.PerformClick()
                            ' With it checked, the same folder also yields sub\c.pdf, while a.pdf
                            ' and b.pdf are still listed once each.
                            Assert.Equal({"a.pdf", "b.pdf", "c.pdf"}, Column(1))
                            .MnuDeleteAll.PerformClick()
                            Dim Drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {C}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                            ' OnDragDrop is protected on DataGridView, so reflection is used to
                            ' deliver a FileDrop of c.pdf as a real drop would.
                            .Tablica.GetType().GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(.Tablica, {Drop})
                            Assert.Equal({"c.pdf"}, Column(1))
                            ' A drop of a valid PDF must not raise MSG0015.
                            Assert.DoesNotContain(TestApp.Messages, Function(m) m.Contains(.MSG0015.Text))
                        End With
                        TestApp.Answer = Nothing
                    End Sub)
    End Sub

    <Fact>
    Public Sub NonPdfFileShowsMSG0015AndAddsNoRow()
        TestApp.Run(Sub()
                        Dim Note As String = Path.Combine(TestApp.NewDir(), "note.pdf")
                        ' The .pdf extension alone is not enough: the content is plain text, so
                        ' reading it fails.
                        File.WriteAllText(Note, "not a pdf")
                        TestApp.Messages.Clear()
                        TestApp.Answer = Note
                        TestApp.Forms.FOknoNumberPDF.Button_DeleteAll.PerformClick()
                        TestApp.Forms.FOknoNumberPDF.MnuAddFile.PerformClick()
                        TestApp.Answer = Nothing
                        Assert.Contains(TestApp.Messages, Function(m) m.Contains("The file can't be read."))
                        Assert.Equal(0, TestApp.Forms.FOknoNumberPDF.Tablica.Rows.Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub MoveAndDeleteRowsRenumbers()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        TestApp.AddFiles({"a", "b", "c"}.Select(Function(n) TestApp.MakePdf(Path.Combine(Dir, n & ".pdf"), 1)).ToArray())
                        With TestApp.Forms.FOknoNumberPDF
                            ' The first move up leaves the added order a, b, c unchanged.
                            .Button_UpStroka.PerformClick()
                            Assert.Equal({"a.pdf", "b.pdf", "c.pdf"}, Column(1))
                            .Tablica.CurrentCell = .Tablica.Item(1, 2)
                            ' FUpStroka takes c.pdf from the bottom row straight to the top.
                            .Button_FUpStroka.PerformClick()
                            Assert.Equal({"c.pdf", "a.pdf", "b.pdf"}, Column(1))
                            ' DownStroka moves c.pdf down by one row.
                            .Button_DownStroka.PerformClick()
                            Assert.Equal({"a.pdf", "c.pdf", "b.pdf"}, Column(1))
                            ' FDownStroka sends c.pdf to the bottom, giving a, b, c, so deleting
                            ' row 0 below leaves b and c.
                            .Button_FDownStroka.PerformClick()
                            .Tablica.CurrentCell = .Tablica.Item(1, 0)
                            .MnuDelete.PerformClick()
                            Assert.Equal({"b.pdf", "c.pdf"}, Column(1))
                            ' Numbers in column 0 are rewritten after the delete, so they run 1, 2
                            ' rather than keeping 2, 3.
                            Assert.Equal({"1", "2"}, Column(0))
                        End With
                    End Sub)
    End Sub

    <Fact>
    Public Sub ToolButtonsShowPanelsAndEmptyListIsRefused()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoNumberPDF
                            .Button_Split.PerformClick()
                            Assert.True(TestApp.Forms.FOknoParentSplit.Visible)
                            ' Showing the Split panel disables Option_SaveZamenitFile and enables
                            ' Option_SaveSubFolderNameFile; the Rotate panel below reverses both
                            ' and hides Split.
                            Assert.False(.Option_SaveZamenitFile.Enabled)
                            Assert.True(.Option_SaveSubFolderNameFile.Enabled)
                            .Button_Rotate.PerformClick()
                            Assert.True(TestApp.Forms.FOknoParentRotate.Visible)
                            Assert.True(.Option_SaveZamenitFile.Enabled)
                            Assert.False(.Option_SaveSubFolderNameFile.Enabled)
                            Assert.False(TestApp.Forms.FOknoParentSplit.Visible)
                            .Button_Option.PerformClick()
                            .Button_Number.PerformClick()
                            Assert.True(TestApp.Forms.FOknoParentNumber.Visible)
                            ' Once the Number panel is shown after Button_Option,
                            ' FOknoParentNastroika must be hidden.
                            Assert.False(TestApp.Forms.FOknoParentNastroika.Visible)
                            .Button_Rotate.PerformClick()
                            .Button_DeleteAll.PerformClick()
                            TestApp.Messages.Clear()
                            ' Start on the Rotate panel with an emptied list must report MSG0013.
                            TestApp.Forms.FOknoParentRotate.Button_Start.PerformClick()
                            Assert.Contains(.MSG0013.Text, TestApp.Messages)
                        End With
                    End Sub)
    End Sub

    <Fact>
    Public Sub ProfilesSwitchAndDeleteOneOfSeveral()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoNumberPDF
                            Dim Old As String = .Text_SubFolderSaveKuda.Text
                            TestApp.Answer = "ProfA"
                            ' ProfA is created while the sub-folder text still holds its starting
                            ' value Old; ProfB and ProfC are both created while it holds SubB.
                            .MnuProfilAdd.PerformClick()
                            .Text_SubFolderSaveKuda.Text = "SubB"
                            TestApp.Answer = "ProfB"
                            .MnuProfilAdd.PerformClick()
                            TestApp.Answer = "ProfC"
                            .MnuProfilAdd.PerformClick()
                            TestApp.Answer = Nothing
                            .Text_SubFolderSaveKuda.Text = "SubC"
                            ' ProfC was current when the text became SubC, and selecting it again
                            ' below gives SubC, so switching away stores the current settings in
                            ' the profile being left.
                            .MnuProfilCombo.SelectedItem = "ProfA"
                            Assert.Equal(Old, .Text_SubFolderSaveKuda.Text)
                            .MnuProfilCombo.SelectedItem = "ProfC"
                            Assert.Equal("SubC", .Text_SubFolderSaveKuda.Text)
                            .MnuProfilCombo.SelectedItem = "ProfB"
                            Assert.Equal("SubB", .Text_SubFolderSaveKuda.Text)
                            .Text_SubFolderSaveKuda.Text = "SubB2"
                            ' Clicking the combo writes the current settings to FOknoNumberPDF.ini
                            ' in the profile folder, which the INI read below checks for SubB2.
                            .MnuProfilCombo.PerformClick()
                            Assert.Equal("SubB2", Global.NumberPDF.kdmINI.UniGetINI(Global.NumberPDF.ModulAPI.PutPapkaProfil & "FOknoNumberPDF.ini", "FOknoNumberPDF", "Text_SubFolderSaveKuda", ""))
                            ' ProfB is current when deleted, so only it disappears from the list.
                            .MnuProfilDelete.PerformClick()
                            Dim Items As String() = .MnuProfilCombo.Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray()
                            Assert.Contains("ProfA", Items)
                            Assert.Contains("ProfC", Items)
                            Assert.DoesNotContain("ProfB", Items)
                            ' The starting text is put back for later tests.
                            .Text_SubFolderSaveKuda.Text = Old
                        End With
                    End Sub)
    End Sub

    <Fact>
    Public Sub AboutAndExitSavesSettings()
        TestApp.Run(Sub()
                        Dim Main As Form = TestApp.Forms.FOknoNumberPDF
                        TestApp.Forms.FOknoNumberPDF.MnuAbout.PerformClick()
                        Assert.True(TestApp.Forms.FOknoOProgramme.Visible)
                        Assert.Same(Main, TestApp.Forms.FOknoOProgramme.Owner)
                        TestApp.Forms.FOknoOProgramme.Hide()
                        Dim Ini As String = Global.NumberPDF.ModulAPI.PutPapkaSaveOpenINI & Global.NumberPDF.kdmINI.FileINI
                        ' The settings INI is deleted first, so anything in it afterwards can only
                        ' come from Exit.
                        File.Delete(Ini)
                        ' Closing is cancelled so the main form survives for the remaining tests.
                        Dim Cancel As FormClosingEventHandler = Sub(s, e) e.Cancel = True
                        AddHandler Main.FormClosing, Cancel
                        TestApp.Forms.FOknoNumberPDF.MnuExit.PerformClick()
                        RemoveHandler Main.FormClosing, Cancel
                        Assert.True(Global.NumberPDF.ModulAPIPublic.ExitProgram)
                        ' ExitProgram is reset because it is shared state that would otherwise
                        ' carry into other tests.
                        Global.NumberPDF.ModulAPIPublic.ExitProgram = False
                        Assert.Contains("FOknoNumberPDF_Width=" & Main.Width, File.ReadAllText(Ini))
                    End Sub)
    End Sub

    <Fact>
    Public Sub NumericSortPutsEmptyCellBeforeNumbers()
        TestApp.Run(Sub()
                        ' The two rows match in every column except column 3, where one cell is
                        ' empty and the other holds 2.5.
                        Dim Grid As New DataGridView With {.ColumnCount = 5, .AllowUserToAddRows = False}
                        Grid.Rows.Add("x", "x", "x", "", "0")
                        Grid.Rows.Add("x", "x", "x", "2.5", "0")
                        ' The five sort keys point at columns 0 to 4, so column 3 is the only key
                        ' on which the rows differ.
                        Global.NumberPDF.ModulDataGridView.SortStolbec1 = 0
                        Global.NumberPDF.ModulDataGridView.SortStolbec2 = 1
                        Global.NumberPDF.ModulDataGridView.SortStolbec3 = 2
                        Global.NumberPDF.ModulDataGridView.SortStolbec4 = 3
                        Global.NumberPDF.ModulDataGridView.SortStolbec5 = 4
                        Dim Comparer As New Global.NumberPDF.ModulDataGridView.RowComparer5Numeric()
                        Assert.True(Comparer.Compare(Grid.Rows(0), Grid.Rows(1)) < 0)
                        ' Both directions are checked, so the comparer must put the empty cell
                        ' first whichever row is passed first.
                        Assert.True(Comparer.Compare(Grid.Rows(1), Grid.Rows(0)) > 0)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ThumbnailShowsActiveFile()
        TestApp.Run(Sub()
                        Dim Dir As String = TestApp.NewDir()
                        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), 1), TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), 1))
                        With TestApp.Forms.FOknoNumberPDF
                            ' Making row 1 current switches the thumbnail to b.pdf and gives it an
                            ' image; clearing the list then removes the image.
                            .Tablica.CurrentCell = .Tablica.Item(1, 1)
                            Assert.Equal(Path.Combine(Dir, "b.pdf"), .ThumboPDF.FileName)
                            Assert.NotNull(.ThumboPDF.Picture.Image)
                            .Button_DeleteAll.PerformClick()
                            Assert.Null(.ThumboPDF.Picture.Image)
                        End With
                    End Sub)
    End Sub

End Class
