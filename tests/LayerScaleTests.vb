Imports System.Globalization
Imports System.Text.RegularExpressions
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Advanced
Imports PdfSharp.Pdf.IO

''' <summary>
''' Exercises the layer and scale panels end to end. Each test builds or generates an input PDF,
''' drives the panel's controls inside TestApp.Run and presses Button_Start. It then opens the
''' result with PdfSharp or measures it with pdftotext. MakeLayerPdf and Layers are a matched pair:
''' one writes optional content groups and the other reads their state back as a comparable string.
''' Choose puts a panel's page selection and output location into a known state, and Output finds
''' the written file beside the input. The last two tests check that panel settings survive a
''' profile save and load, and that an empty list is refused with MSG0013.
''' </summary>
<Collection("App")>
Public Class LayerScaleTests

    ' One page per layer: page 1 shows "Alpha" in Layer1, page 2 "Beta" in Layer2.
    Private Shared Function MakeLayerPdf(ByVal FileName As String) As String
        Dim Document As New PdfDocument()
        Dim Font As New PdfDictionary(Document)
        ' A single Type1 Helvetica font dictionary is added as an indirect object, so both pages
        ' can point to the same font through /F1.
        Font.Elements("/Type") = New PdfName("/Font") : Font.Elements("/Subtype") = New PdfName("/Type1") : Font.Elements("/BaseFont") = New PdfName("/Helvetica")
        Document.Internals.AddObject(Font)
        ' Ocgs becomes the /OCGs list of every layer, D the default configuration, and Props the
        ' /OCProperties entry of the catalog.
        Dim Ocgs As New PdfArray(Document), D As New PdfDictionary(Document), Props As New PdfDictionary(Document)
        For i As Integer = 1 To 2
            Dim Ocg As New PdfDictionary(Document)
            Ocg.Elements("/Type") = New PdfName("/OCG") : Ocg.Elements("/Name") = New PdfString("Layer" & i)
            Document.Internals.AddObject(Ocg)
            Ocgs.Elements.Add(Ocg.Reference)
            Dim Page As PdfPage = Document.AddPage()
            Dim Fonts As New PdfDictionary(Document), Names As New PdfDictionary(Document), Content As New PdfDictionary(Document)
            ' Each page maps the property name /L1 or /L2 to its own layer, which ties the marked
            ' content in the stream below to that group.
            Fonts.Elements("/F1") = Font.Reference : Names.Elements("/L" & i) = Ocg.Reference
            Page.Resources.Elements("/Font") = Fonts : Page.Resources.Elements("/Properties") = Names
            ' The BDC ... EMC pair wraps the page's only text, so hiding or deleting layer i
            ' affects exactly the word on page i; i - 1 picks that word from the two-element
            ' array.
            Content.CreateStream(Text.Encoding.ASCII.GetBytes("/OC /L" & i & " BDC BT /F1 24 Tf 100 400 Td (" & {"Alpha", "Beta"}(i - 1) & ") Tj ET EMC"))
            Document.Internals.AddObject(Content)
            Page.Elements("/Contents") = Content.Reference
        Next
        ' /Order gets a separate copy of the layer list, and the empty /OFF array means both
        ' layers start visible, so Layers reports plain names before any job runs.
        D.Elements("/Order") = Ocgs.Clone() : D.Elements("/OFF") = New PdfArray(Document)
        Props.Elements("/OCGs") = Ocgs : Props.Elements("/D") = D
        Document.Internals.Catalog.Elements("/OCProperties") = Props
        Document.Save(FileName)
        Return FileName
    End Function

    ' "Name[-off][-locked],..." for every layer of the file.
    Private Shared Function Layers(ByVal FileName As String) As String
        Using Document As PdfDocument = PdfReader.Open(FileName, PdfDocumentOpenMode.Import)
            Dim Props As PdfDictionary = Document.Internals.Catalog.Elements.GetDictionary("/OCProperties")
            Dim D As PdfDictionary = Props.Elements.GetDictionary("/D")
            ' Has is true when the default configuration holds an array under Key that refers to
            ' the same object number as R; a missing /OFF or /Locked array counts as not
            ' containing it.
            Dim Has = Function(Key As String, R As PdfReference) D.Elements.GetArray(Key) IsNot Nothing AndAlso D.Elements.GetArray(Key).Elements.OfType(Of PdfReference)().Any(Function(x) x.ObjectID = R.ObjectID)
            ' Layers are listed in /OCGs order, so "Layer1-off,Layer2" means the first group is in
            ' /OFF and neither is in /Locked, and a deleted layer simply drops out of the string.
            Return String.Join(",", Props.Elements.GetArray("/OCGs").Elements.OfType(Of PdfReference)().Select(Function(R) CType(R.Value, PdfDictionary).Elements.GetString("/Name") & If(Has("/OFF", R), "-off", "") & If(Has("/Locked", R), "-locked", "")))
        End Using
    End Function

    ' The file the job wrote next to the input.
    Private Shared Function Output(ByVal Input As String) As String
        ' Single fails the test unless exactly one PDF other than the input sits in the input's
        ' folder, so a job that writes nothing, or more than one file, is caught here.
        Return Directory.GetFiles(Path.GetDirectoryName(Input), "*.pdf").Single(Function(f) f <> Input)
    End Function

    ''' <summary>
    ''' Panel is typed Object so either panel's like-named controls are reached through late
    ''' binding. SubStartForm is called before the controls are set, and an empty Pages string
    ''' selects all pages instead of a page list.
    ''' </summary>
    Private Shared Sub Choose(ByVal Panel As Object, ByVal Pages As String)
        Panel.SubStartForm()
        Panel.Option_ViborPage.Checked = (Pages <> "")
        Panel.Option_AllPage.Checked = (Pages = "")
        Panel.Text_ViborPage.Text = Pages
        ' Results go beside the input, which is where Output looks for them.
        TestApp.Forms.FOknoNumberPDF.Option_SaveVozle.Checked = True
        ' Clearing here leaves only the job's own messages for the assertions that follow.
        TestApp.Messages.Clear()
    End Sub

    ''' <summary>
    ''' Each case names the radio button to check, the layer name ("*" also ticks Check_LayerALL),
    ''' the page list and the expected Layers string. With Pages "2", only Layer2 turns off, because
    ''' page 2 carries only that layer; an unknown name must change nothing and raise no message.
    ''' </summary>
    <Theory>
    <InlineData("Option_VidimostOFF", "Layer1", "", "Layer1-off,Layer2")>
    <InlineData("Option_LayerPereimenovat", "Layer1", "", "Layer1,Renamed")>
    <InlineData("Option_LayerDelete", "Layer1", "", "Layer2")>
    <InlineData("Option_ZablokON", "*", "", "Layer1-locked,Layer2-locked")>
    <InlineData("Option_VidimostOFF", "*", "2", "Layer1,Layer2-off")>
    <InlineData("Option_VidimostOFF", "NoSuchLayer", "", "Layer1,Layer2")>
    Public Sub LayerJobChangesTheNamedLayers(ByVal Deystvie As String, ByVal LayerName As String, ByVal Pages As String, ByVal Expected As String)
        Dim Input As String = MakeLayerPdf(Path.Combine(TestApp.NewDir(), "layers.pdf"))
        TestApp.Run(Sub()
                        TestApp.AddFiles(Input)
                        With TestApp.Forms.FOknoParentLayer
                            Choose(TestApp.Forms.FOknoParentLayer, Pages)
                            ' CallByName fetches the control whose property name is in Deystvie,
                            ' so one test body covers every action.
                            CallByName(TestApp.Forms.FOknoParentLayer, Deystvie, CallType.Get).Checked = True
                            .Check_LayerALL.Checked = (LayerName = "*")
                            .Text_LayerName.Text = LayerName
                            ' The old and new names are filled in every case but only show in the
                            ' result for Option_LayerPereimenovat, where Layer2 becomes Renamed.
                            .Text_LayerOldName.Text = "Layer2"
                            .Text_LayerNewName.Text = "Renamed"
                            .Button_Start.PerformClick()
                        End With
                    End Sub)
        Assert.Empty(TestApp.Messages)
        Assert.Equal(Expected, Layers(Output(Input)))
    End Sub

    ' Word "P<n>" of the file: left and top in points (pdftotext -bbox).
    Private Shared Function Box(ByVal FileName As String, ByVal Word As String) As Double()
        Dim Info As New ProcessStartInfo("pdftotext", "-bbox """ & FileName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Tool As Process = Process.Start(Info)
            ' The first word whose text is exactly Word gives xMin and yMin, with y measured from
            ' the top of the page; if nothing matches, the empty groups make Double.Parse throw
            ' and the test fails.
            Dim M As Match = Regex.Match(Tool.StandardOutput.ReadToEnd(), "xMin=""([\d.]+)"" yMin=""([\d.]+)""[^>]*>" & Word & "<")
            ' ReadToEnd comes before WaitForExit so a full output pipe cannot stall the tool.
            Tool.WaitForExit()
            Return {Double.Parse(M.Groups(1).Value, CultureInfo.InvariantCulture), Double.Parse(M.Groups(2).Value, CultureInfo.InvariantCulture)}
        End Using
    End Function

    ''' <summary>
    ''' Case one centres and scales all pages; case two leaves centring off and scales only page 2.
    ''' PageNo picks the page measured afterwards.
    ''' </summary>
    <Theory>
    <InlineData(True, "", 1)>
    <InlineData(False, "2", 2)>
    Public Sub ScaleJobFitsChosenLetterPagesToA4(ByVal Centre As Boolean, ByVal Pages As String, ByVal PageNo As Integer)
        ' The input has two pages of 612 x 792 points (Letter), which the job must fit into A4 at
        ' 595 x 842.
        Dim Input As String = TestApp.MakePdf(Path.Combine(TestApp.NewDir(), "letter.pdf"), 2, 612, 792)
        TestApp.Run(Sub()
                        TestApp.AddFiles(Input)
                        With TestApp.Forms.FOknoParentScale
                            Choose(TestApp.Forms.FOknoParentScale, Pages)
                            .Combo_ScaleFormat.Text = "A4"
                            .Check_ScaleCenter.Checked = Centre
                            .Button_Start.PerformClick()
                        End With
                    End Sub)
        Dim Result As String = Output(Input)
        Using Document As PdfDocument = PdfReader.Open(Result, PdfDocumentOpenMode.Import)
            Dim Page As PdfPage = Document.Pages(PageNo - 1)
            Assert.InRange(Page.Width.Point, 594.0, 596.0)
            Assert.InRange(Page.Height.Point, 841.0, 843.0)
            ' When only page 2 was chosen, page 1 must keep its original 792-point height.
            If PageNo = 2 Then Assert.InRange(Document.Pages(0).Height.Point, 791.0, 793.0)
        End Using
        ' k is the uniform factor that fits Letter inside A4: min(595/612, 842/792) = min(0.9722,
        ' 1.0631) = 0.9722, so the width fills exactly and the height becomes 792 x 0.9722 = 770.
        Dim k As Double = Math.Min(595 / 612, 842 / 792), Before As Double() = Box(Input, "P" & PageNo), After As Double() = Box(Result, "P" & PageNo)
        ' When centred, the offsets are (595 - 595) / 2 = 0 and (842 - 770) / 2 = 36; without
        ' centring, the content keeps the bottom-left corner.
        Dim OffX As Double = If(Centre, (595 - 612 * k) / 2, 0), OffY As Double = If(Centre, (842 - 792 * k) / 2, 0)
        ' Top converts through the bottom edge because scaling works from the bottom while
        ' pdftotext reports from the top. A word at yMin 100 gives 842 - (692 x 0.9722 + 36) =
        ' 133.2 when centred, and 169.2 otherwise.
        Dim Left As Double = Before(0) * k + OffX, Top As Double = 842 - ((792 - Before(1)) * k + OffY)
        ' The 1.5-point margin absorbs rounding in the factor and in pdftotext's coordinates.
        Assert.InRange(After(0), Left - 1.5, Left + 1.5)
        Assert.InRange(After(1), Top - 1.5, Top + 1.5)
    End Sub

    <Fact>
    Public Sub ScaleGivesRotatedPageTheFormatAsSeen()
        ' A landscape 842 x 595 page, which the Rotate of 90 below makes look portrait.
        Dim Input As String = TestApp.MakePdf(Path.Combine(TestApp.NewDir(), "turned.pdf"), 1, 842, 595)
        ' Reading the bytes into memory first leaves the path free for Save to write back over the
        ' same file.
        Using Document As PdfDocument = PdfReader.Open(New MemoryStream(File.ReadAllBytes(Input)), PdfDocumentOpenMode.Modify)
            Document.Pages(0).Rotate = 90
            Document.Save(Input)
        End Using
        TestApp.Run(Sub()
                        TestApp.AddFiles(Input)
                        Choose(TestApp.Forms.FOknoParentScale, "")
                        TestApp.Forms.FOknoParentScale.Combo_ScaleFormat.Text = "A4"
                        TestApp.Forms.FOknoParentScale.Button_Start.PerformClick()
                    End Sub)
        Using Document As PdfDocument = PdfReader.Open(Output(Input), PdfDocumentOpenMode.Import)
            ' Either orientation of the output's MediaBox is accepted, as long as the page looks
            ' like portrait A4 once Rotate is applied.
            Dim Page As PdfPage = Document.Pages(0), Turned As Boolean = Page.Rotate Mod 180 <> 0
            Assert.InRange(If(Turned, Page.MediaBox.Height, Page.MediaBox.Width), 594.0, 596.0)
            Assert.InRange(If(Turned, Page.MediaBox.Width, Page.MediaBox.Height), 841.0, 843.0)
        End Using
    End Sub

    ''' <summary>
    ''' Every control is set, saved into profile "LayerScale", changed to other values and then
    ''' reloaded, so each assertion can only pass if that control's value came back from the
    ''' profile.
    ''' </summary>
    <Fact>
    Public Sub PanelSettingsComeBackFromProfile()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoParentLayer
                            .Option_FileActiv.Checked = True : .Option_LayerDelete.Checked = True : .Check_LayerALL.Checked = True : .Text_LayerNewName.Text = "New"
                        End With
                        With TestApp.Forms.FOknoParentScale
                            .Option_ViborPage.Checked = True : .Text_ViborPage.Text = "1-2" : .Combo_ScaleFormat.Text = "Legal" : .Check_ScaleCenter.Checked = False
                        End With
                        Global.NumberPDF.FOknoNumberPDFModulProfil.SubSaveProfil("LayerScale")
                        With TestApp.Forms.FOknoParentLayer
                            .Option_FileAll.Checked = True : .Option_VidimostON.Checked = True : .Check_LayerALL.Checked = False : .Text_LayerNewName.Text = ""
                        End With
                        With TestApp.Forms.FOknoParentScale
                            .Option_AllPage.Checked = True : .Text_ViborPage.Text = "" : .Combo_ScaleFormat.Text = "A4" : .Check_ScaleCenter.Checked = True
                        End With
                        Global.NumberPDF.FOknoNumberPDFModulProfil.SubGetProfil("LayerScale", True)
                        With TestApp.Forms.FOknoParentLayer
                            Assert.True(.Option_FileActiv.Checked AndAlso .Option_LayerDelete.Checked AndAlso .Check_LayerALL.Checked)
                            Assert.Equal("New", .Text_LayerNewName.Text)
                        End With
                        With TestApp.Forms.FOknoParentScale
                            Assert.True(.Option_ViborPage.Checked AndAlso Not .Check_ScaleCenter.Checked)
                            Assert.Equal("1-2", .Text_ViborPage.Text)
                            Assert.Equal("Legal", .Combo_ScaleFormat.Text)
                        End With
                    End Sub)
    End Sub

    ''' <summary>
    ''' With no files listed, Start must produce exactly one message, MSG0013, and nothing else.
    ''' </summary>
    <Fact>
    Public Sub ScaleWithEmptyListShowsMsg0013()
        TestApp.Run(Sub()
                        TestApp.AddFiles()
                        TestApp.Messages.Clear()
                        TestApp.Forms.FOknoParentScale.SubStartForm()
                        TestApp.Forms.FOknoParentScale.Button_Start.PerformClick()
                        Assert.Equal({TestApp.Forms.FOknoNumberPDF.MSG0013.Text}, TestApp.Messages)
                    End Sub)
    End Sub

End Class
