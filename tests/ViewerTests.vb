Imports System.Reflection
Imports NumberPDF

<Collection("App")>
Public Class ViewerTests
    ''' <summary>
    ''' Opens page 2, pages forward to 3, then resizes and closes the viewer. File &gt; Exit then
    ''' runs with the main window's closing cancelled, and ExitProgram is set back to False so the
    ''' program keeps running. Reopening the viewer must give the size set before.
    ''' </summary>
    <Fact>
    Public Sub ViewerPagesThroughFileAndKeepsItsSize()
        Dim f As String = IO.Path.Combine(TestApp.NewDir(), "a.pdf")
        TestApp.MakePdf(f, 3)
        TestApp.Run(Sub()
                        TestApp.AddFiles(f)
                        With TestApp.Forms
                            .FOknoParentNastroika.Check_SaveKoordinatiOknoProsmotr.Checked = True
                            Dim v = .FOknoViewer
                            v.SubStart("2", False)
                            Assert.Equal("a.pdf", v.Text)
                            Assert.Equal(3, v.ControlViewerPDF.PageCount)
                            Assert.Equal(2, v.ControlViewerPDF.Stranica)
                            Assert.NotNull(v.ControlViewerPDF.Picture.Image)
                            v.ControlViewerPDF.ButtonVpered.PerformClick()
                            Assert.Equal(3, v.ControlViewerPDF.Stranica)
                            v.Size = New System.Drawing.Size(433, 377)
                            v.Close()
                            ' File > Exit after the viewer was closed keeps the size the user gave it.
                            Dim Cancel As FormClosingEventHandler = Sub(s, e) e.Cancel = True
                            AddHandler .FOknoNumberPDF.FormClosing, Cancel
                            .FOknoNumberPDF.MnuExit.PerformClick()
                            RemoveHandler .FOknoNumberPDF.FormClosing, Cancel
                            Global.NumberPDF.ModulAPIPublic.ExitProgram = False
                            .FOknoViewer.SubStart("1", False)
                            Assert.Equal(New System.Drawing.Size(433, 377), .FOknoViewer.Size)
                            .FOknoViewer.Close()
                        End With
                    End Sub)
    End Sub

    ''' <summary>
    ''' OnClick is protected, so it is invoked by reflection on the thumbnail. The viewer must open
    ''' on page 1 of 3 with the main window disabled. Esc, character 27, sent to the viewer control
    ''' must hide it and re-enable the main window.
    ''' </summary>
    <Fact>
    Public Sub ThumbnailClickOpensActiveFileAndEscClosesIt()
        Dim f As String = TestApp.MakePdf(IO.Path.Combine(TestApp.NewDir(), "t.pdf"), 3)
        TestApp.Run(Sub()
                        TestApp.AddFiles(f)
                        With TestApp.Forms
                            Dim Picture As PictureBox = .FOknoNumberPDF.ThumboPDF.Picture
                            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Picture, {EventArgs.Empty})
                            Assert.True(.FOknoViewer.Visible)
                            Assert.Equal("t.pdf", .FOknoViewer.Text)
                            Assert.Equal("1 / 3", .FOknoViewer.ControlViewerPDF.LabelStranica.Text)
                            Assert.False(.FOknoNumberPDF.Enabled)
                            Dim Viewer = .FOknoViewer
                            GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Viewer.ControlViewerPDF, {New KeyPressEventArgs(ChrW(27))})
                            Assert.True(.FOknoNumberPDF.Enabled)
                            Assert.False(Viewer.Visible)
                        End With
                    End Sub)
    End Sub
End Class
