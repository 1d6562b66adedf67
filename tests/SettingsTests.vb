Imports NumberPDF

<Collection("App")>
Public Class SettingsTests
    <Fact>
    Public Sub SavedSettingComesBackAndDefaultsRestoreThem()
        TestApp.Run(Sub()
                        Dim n = TestApp.Forms.FOknoParentNastroika
                        n.SubStartForm()
                        ' Collects only check boxes that sit directly inside group boxes placed
                        ' directly on the form.
                        Dim boxes = n.Controls.OfType(Of GroupBox).SelectMany(Function(g) g.Controls.OfType(Of CheckBox)).ToList()
                        Dim states = boxes.Select(Function(b) b.CheckState).ToList()
                        Try
                            boxes.ForEach(Sub(b) b.Checked = False)
                            n.Button_Save.PerformClick()
                            n.Check_IgnorDublicatNameFile.Checked = True
                            FOknoParentNastroikaModulINI.SubPoluchitNastroikiOknoParentNastroika()
                            Assert.False(n.Check_IgnorDublicatNameFile.Checked)
                            n.Button_PoUmolsaniu.PerformClick()
                            Assert.All(boxes, Sub(b) Assert.True(b.Checked))
                        Finally
                            For i = 0 To boxes.Count - 1 : boxes(i).CheckState = states(i) : Next
                            n.Button_Save.PerformClick()
                        End Try
                    End Sub)
    End Sub

    <Fact>
    Public Sub UpdateIsOfferedOnlyForNewerVersion()
        Dim f As String = IO.Path.Combine(TestApp.NewDir(), "version.txt")
        TestApp.Run(Sub()
                        Dim nomer = NomerVersionPrograma
                        NomerVersionPrograma = "2.9"
                        PutFileVersionSite = f
                        Try
                            IO.File.WriteAllText(f, "2.10")
                            TestApp.Messages.Clear()
                            ModulDLLUpdate.StartUpdate()
                            Assert.Contains(TestApp.Messages, Function(m) m.Contains(TestApp.Forms.FOknoNumberPDF.MSG0006.Text & " 2.10"))
                            IO.File.WriteAllText(f, "2.9")
                            TestApp.Messages.Clear()
                            ModulDLLUpdate.StartUpdate()
                            Assert.Empty(TestApp.Messages)
                        Finally
                            NomerVersionPrograma = nomer
                            PutFileVersionSite = ""
                        End Try
                    End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersion()
        TestApp.Run(Sub()
                        Dim a = TestApp.Forms.FOknoOProgramme
                        a.Show()
                        Assert.Equal(VersionPrograma, a.TXT_Versia.Text)
                        a.Hide()
                    End Sub)
    End Sub

    <Fact>
    Public Sub NewsFromLocalFileAreShown()
        Dim f As String = IO.Path.Combine(TestApp.NewDir(), "news.txt")
        IO.File.WriteAllText(f, "Version 2.10 is out")
        TestApp.Run(Sub()
                        SaitPrograma = f
                        ModulDLLNews.StartNews()
                        SaitPrograma = ""
                        Dim n = TestApp.Forms.FOknoParentNastroika
                        n.SubStartForm()
                        n.Button_ShowNews.PerformClick()
                        Dim okno = Application.OpenForms.Cast(Of Form).Last(Function(o) o.GetType() Is GetType(Form))
                        Assert.Equal("Version 2.10 is out", okno.Controls(0).Text)
                        okno.Close()
                    End Sub)
    End Sub
End Class
