''' <summary>
''' Tests that drive the Delete and Export panels through their controls, as a user would, then
''' check the PDFs and images they write. Each test runs its body inside TestApp.Run. The helpers
''' RunDelete and RunExport share one order: make fresh folders, add a generated PDF through
''' TestApp.AddFiles, set the save option on FOknoNumberPDF, call the panel's SubStartForm, set its
''' options, then click Start. Because the forms come from TestApp.Forms, each helper sets every
''' option it depends on. The xUnit collection makes these tests run one at a time.
''' </summary>
<Collection("App")>
Public Class DeleteExportTests

    ' Saves into Folder (main window's "folder" option) and runs the Delete panel's Start.
    Private Shared Function RunDelete(ByVal Pages As Integer, ByVal Stroka As String, ByVal Ostavit As Boolean, ByVal Fast As Boolean, Optional ByVal DA As Boolean = False) As String
        ' The source goes in Dir and the output in a separate Folder, so the result path is known
        ' in advance and never points at the source file.
        Dim Dir As String = TestApp.NewDir(), Folder As String = TestApp.NewDir()
        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "a.pdf"), Pages))
        With TestApp.Forms.FOknoNumberPDF
            .Option_SaveFolder.Checked = True
            .Text_FolderSaveKuda.Text = Folder
            ' With DA set, row 0 of column StolbecTablFileDA gets NazvanieFailDA.
            ' DeleteThroughDirectAccess expects the same pages as the plain run.
            If DA Then .Tablica.Item(Global.NumberPDF.FOknoNumberPDFModul.StolbecTablFileDA, 0).Value = Global.NumberPDF.ModulAPI.NazvanieFailDA
        End With
        With TestApp.Forms.FOknoParentDelete
            ' The panel is prepared before its controls are set, so the values set next are the
            ' ones Start reads.
            .SubStartForm()
            .Option_FileAll.Checked = True
            .Option_Ostavit.Checked = Ostavit
            ' Ostavit and Delete are always set as opposites, so Stroka lists either the pages to
            ' keep or the pages to remove. For example, deleting "2" from three pages and keeping
            ' "1,3" should both leave P1 and P3.
            .Option_Delete.Checked = Not Ostavit
            .Check_OstavitFastMetod.Checked = Fast
            .Text_ViborPage.Text = Stroka
            .Button_Start.PerformClick()
        End With
        ' The output keeps the source file name "a.pdf" inside Folder.
        Return Path.Combine(Folder, "a.pdf")
    End Function

    ''' <summary>
    ''' The generated pages contain the text P1, P2 and so on. The check passes only when P2 is gone
    ''' and P1 and P3 remain.
    ''' </summary>
    Private Shared Sub AssertP1P3(ByVal FileName As String)
        Assert.Equal(2, TestApp.PageCount(FileName))
        Dim Text As String = TestApp.PdfText(FileName)
        Assert.Contains("P1", Text)
        Assert.Contains("P3", Text)
        Assert.DoesNotContain("P2", Text)
    End Sub

    <Fact>
    Public Sub DeletePage2Of3()
        TestApp.Run(Sub() AssertP1P3(RunDelete(3, "2", False, False)))
    End Sub

    <Fact>
    Public Sub KeepPages13BothWays()
        TestApp.Run(Sub()
                        AssertP1P3(RunDelete(3, "1,3", True, False))
                        ' The second call uses Fast = True, and both methods must give the same
                        ' result.
                        AssertP1P3(RunDelete(3, "1,3", True, True))
                    End Sub)
    End Sub

    <Fact>
    Public Sub KeepFastSkipsListedPagesPastTheEnd()
        TestApp.Run(Sub()
                        ' Four pages with the list "1,5": page 5 does not exist, so only page 1 is
                        ' kept, and the missing page produces no error.
                        Dim Result As String = RunDelete(4, "1,5", True, True)
                        Assert.Equal(1, TestApp.PageCount(Result))
                        Assert.Contains("P1", TestApp.PdfText(Result))
                    End Sub)
    End Sub

    <Fact>
    Public Sub DeleteThroughDirectAccess()
        TestApp.Run(Sub() AssertP1P3(RunDelete(3, "2", False, False, True)))
    End Sub

    <Fact>
    Public Sub EmptyListShowsMSG0013()
        TestApp.Run(Sub()
                        ' Emptying the file list and clearing Messages before each click means
                        ' each assertion sees only the message from that panel's Start.
                        TestApp.Forms.FOknoNumberPDF.Tablica.Rows.Clear()
                        TestApp.Messages.Clear()
                        TestApp.Forms.FOknoParentDelete.SubStartForm()
                        TestApp.Forms.FOknoParentDelete.Button_Start.PerformClick()
                        Assert.Contains(TestApp.Forms.FOknoNumberPDF.MSG0013.Text, TestApp.Messages)
                        TestApp.Messages.Clear()
                        TestApp.Forms.FOknoParentExport.SubStartForm()
                        TestApp.Forms.FOknoParentExport.Button_Start.PerformClick()
                        Assert.Contains(TestApp.Forms.FOknoNumberPDF.MSG0013.Text, TestApp.Messages)
                    End Sub)
    End Sub

    ' Exports the pages of a new "b.pdf" (144 x 288 pt pages) into the subfolder named after the file.
    Private Shared Function RunExport(ByVal Pages As Integer, ByVal Format As RadioButton, ByVal Stroka As String) As String
        Dim Dir As String = TestApp.NewDir()
        ' The pages are 144 x 288 pt, which is 2 x 4 inches.
        TestApp.AddFiles(TestApp.MakePdf(Path.Combine(Dir, "b.pdf"), Pages, 144, 288))
        TestApp.Forms.FOknoNumberPDF.Option_SaveSubFolderNameFile.Checked = True
        With TestApp.Forms.FOknoParentExport
            .SubStartForm()
            .Option_FileActiv.Checked = True
            ' Exactly one page-range option is on: the chosen pages when Stroka has text,
            ' otherwise all pages.
            .Option_ViborPage.Checked = Stroka <> ""
            .Option_AllPage.Checked = Stroka = ""
            .Text_ViborPage.Text = Stroka
            Format.Checked = True
            ' Quality step 2 is expected to give 100 dpi, as checked in
            ' ExportTwoPagesPngAtResolution.
            .Slider_KachestvoExport.Value = 2
            .Button_Start.PerformClick()
        End With
        ' Option_SaveSubFolderNameFile sends the output to Dir\b, a subfolder named after b.pdf.
        Return Path.Combine(Dir, "b")
    End Function

    <Fact>
    Public Sub ExportTwoPagesPngAtResolution()
        TestApp.Run(Sub()
                        Dim Folder As String = RunExport(2, TestApp.Forms.FOknoParentExport.Option_ExportPNG, "")
                        ' The names are sorted because Directory.GetFiles does not guarantee an
                        ' order.
                        Assert.Equal({"b_1.png", "b_2.png"}, Directory.GetFiles(Folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
                        ' 100 dpi: 144 x 288 pt -> 200 x 400 pixels.
                        Using Picture As System.Drawing.Image = System.Drawing.Image.FromFile(Path.Combine(Folder, "b_1.png"))
                            ' The range allows one pixel of rounding either way.
                            Assert.InRange(Picture.Width, 199, 201)
                            Assert.InRange(Picture.Height, 399, 401)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub ExportChosenPageAsJpeg()
        TestApp.Run(Sub()
                        Dim Folder As String = RunExport(3, TestApp.Forms.FOknoParentExport.Option_ExportJPEG, "2")
                        ' Only the chosen page is written, and it keeps its page number 2 in the
                        ' name.
                        Assert.Equal({"b_2.jpg"}, Directory.GetFiles(Folder).Select(Function(f) Path.GetFileName(f)).ToArray())
                        Using Picture As System.Drawing.Image = System.Drawing.Image.FromFile(Path.Combine(Folder, "b_2.jpg"))
                            ' Comparing the decoded format, not just the extension, proves the
                            ' file is really JPEG.
                            Assert.Equal(System.Drawing.Imaging.ImageFormat.Jpeg.Guid, Picture.RawFormat.Guid)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub ExportEmfHasEmfHeader()
        TestApp.Run(Sub()
                        Dim Bytes() As Byte = File.ReadAllBytes(Path.Combine(RunExport(1, TestApp.Forms.FOknoParentExport.Option_ExportEMF, ""), "b_1.emf"))
                        ' An EMF file starts with a header record of type 1, and its signature "
                        ' EMF" sits at byte offset 40.
                        Assert.Equal(1, BitConverter.ToInt32(Bytes, 0))
                        Assert.Equal(" EMF", System.Text.Encoding.ASCII.GetString(Bytes, 40, 4))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ExportSettingsComeBackFromProfile()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoParentExport
                            .Option_FileActiv.Checked = True
                            .Option_ViborPage.Checked = True
                            .Text_ViborPage.Text = "2-3"
                            .Option_ExportTIFF.Checked = True
                            .Slider_KachestvoExport.Value = 7
                            ' The profile is saved, every control is changed to a different value,
                            ' and then the profile is loaded, so each assertion below proves the
                            ' value came back from the profile.
                            Global.NumberPDF.FOknoNumberPDFModulProfil.SubSaveProfil("exporttest")
                            .Option_FileAll.Checked = True
                            .Option_AllPage.Checked = True
                            .Text_ViborPage.Text = ""
                            .Option_ExportBMP.Checked = True
                            .Slider_KachestvoExport.Value = 1
                            Global.NumberPDF.FOknoNumberPDFModulProfil.SubGetProfil("exporttest", False)
                            Assert.True(.Option_FileActiv.Checked AndAlso .Option_ViborPage.Checked AndAlso .Option_ExportTIFF.Checked)
                            Assert.Equal("2-3", .Text_ViborPage.Text)
                            Assert.Equal(7, .Slider_KachestvoExport.Value)
                        End With
                    End Sub)
    End Sub

End Class
