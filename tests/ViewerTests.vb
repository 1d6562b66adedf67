Imports NumberPDF

<Collection("App")>
Public Class ViewerTests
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
                            FOknoParentNastroikaModulINI.SubSohranitNastroikiOknoXYForm()
                            v.Close()
                            .FOknoViewer.SubStart("1", False)
                            Assert.Equal(New System.Drawing.Size(433, 377), .FOknoViewer.Size)
                            .FOknoViewer.Close()
                        End With
                    End Sub)
    End Sub
End Class
