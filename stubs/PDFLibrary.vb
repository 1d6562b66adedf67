' Stands in for the commercial PDF library the program was written for, which can't be had here.
' Only the members the program calls, with the same names and conventions (Integer results: 1 or an ID > 0
' for success, 0 for failure with LastErrorCode set; one selected document and one selected page; pages from 1).
' The work is done by PDFsharp; pages are rendered to images by poppler-utils (pdftoppm, pdftops).
Imports System.Globalization
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Advanced
Imports PdfSharp.Pdf.IO
Imports SD = System.Drawing

Namespace PdfLibrary

    Public Class PDFLibrary

        ' Error codes: 1 file missing/unreadable, 2 not a PDF (or wrong password), 3 bad argument or page,
        ' 4 no such document/handle, 5 writing or rendering failed.
        Private ErrCode As Integer
        Private ReadOnly Docs As New Dictionary(Of Integer, PdfDocument)
        Private ReadOnly DAs As New Dictionary(Of Integer, PdfDocument)
        Private ReadOnly Lists As New Dictionary(Of String, List(Of String))
        Private ReadOnly Fonts As New List(Of String())
        Private NextID, Cur, CurPage, Units, Origin, FontID As Integer
        Private TextSize As Double = 12, LineW As Double = 1, Transp As Double
        Private TextC As Double() = {0, 0, 0}, FillC As Double() = {0, 0, 0}, LineC As Double() = {0, 0, 0}
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New FontFiles()
        End Sub

        Public Function LastErrorCode() As Integer
            Return ErrCode
        End Function

        ' Runs F; on an exception returns 0/Nothing and leaves ErrCode at Code (or at what F set before failing).
        Private Function Ok(Of T)(Code As Integer, F As Func(Of T)) As T
            ErrCode = Code
            Try
                Dim R As T = F()
                ErrCode = 0
                Return R
            Catch
                Return Nothing
            End Try
        End Function

        Private Function Open(FileName As String, Password As String, Mode As PdfDocumentOpenMode) As PdfDocument
            ErrCode = 1
            Dim B As Byte() = File.ReadAllBytes(FileName)
            ErrCode = 2
            Return PdfReader.Open(New MemoryStream(B), If(Password = "", Nothing, Password), Mode)
        End Function

        Private Shared Function Bytes(D As PdfDocument) As Byte()
            Dim Ms As New MemoryStream
            D.Save(Ms, False)
            Return Ms.ToArray()
        End Function

        ' PDFsharp allows no change after a save, so a saved document is read back to stay usable.
        Private Function SaveTo(D As PdfDocument, FileName As String) As PdfDocument
            ErrCode = 5
            Dim B As Byte() = Bytes(D)
            If FileName <> "" Then File.WriteAllBytes(FileName, B)
            Return PdfReader.Open(New MemoryStream(B), PdfDocumentOpenMode.Modify)
        End Function

        Private Function Doc() As PdfDocument
            Return Docs(Cur)
        End Function

        Private Function Pg() As PdfPage
            Return Doc().Pages(CurPage - 1)
        End Function

        ' ---- documents ----

        Public Function LoadFromFile(FileName As String, Password As String) As Integer
            Return Ok(1, Function()
                             Dim D As PdfDocument = Open(FileName, Password, PdfDocumentOpenMode.Modify)
                             NextID += 1 : Docs(NextID) = D : Cur = NextID : CurPage = 1
                             Return NextID
                         End Function)
        End Function

        Public Function SaveToFile(FileName As String) As Integer
            Return Ok(4, Function()
                             Docs(Cur) = SaveTo(Doc(), FileName)
                             Return 1
                         End Function)
        End Function

        Public Function RemoveDocument(DocumentID As Integer) As Integer
            If Not Docs.Remove(DocumentID) Then ErrCode = 4 : Return 0
            If DocumentID = Cur Then Cur = 0
            ErrCode = 0
            Return 1
        End Function

        Public Function SelectDocument(DocumentID As Integer) As Integer
            If Not Docs.ContainsKey(DocumentID) Then ErrCode = 4 : Return 0
            Cur = DocumentID : CurPage = 1 : ErrCode = 0
            Return 1
        End Function

        Public Function SelectedDocument() As Integer
            Return Cur
        End Function

        Public Function PageCount() As Integer
            Return Ok(4, Function() Doc().PageCount)
        End Function

        Public Function SelectPage(PageNumber As Integer) As Integer
            Return Ok(3, Function()
                             If PageNumber < 1 OrElse PageNumber > Doc().PageCount Then Throw New ArgumentException()
                             CurPage = PageNumber
                             Return 1
                         End Function)
        End Function

        Public Function DeletePages(StartPage As Integer, PageCount As Integer) As Integer
            Return Ok(3, Function()
                             Dim D As PdfDocument = Doc()
                             If StartPage < 1 OrElse PageCount < 1 OrElse StartPage + PageCount - 1 > D.PageCount Then Throw New ArgumentException()
                             For I As Integer = 1 To PageCount
                                 D.Pages.RemoveAt(StartPage - 1)
                             Next
                             CurPage = Math.Max(1, Math.Min(CurPage, D.PageCount))
                             Return 1
                         End Function)
        End Function

        Public Function CompressContent() As Integer
            Return Ok(4, Function()
                             Doc().Options.CompressContentStreams = True
                             Return 1
                         End Function)
        End Function

        ' Images and embedded fonts are streams: they are written Flate-compressed.
        Public Function CompressImages(Compress As Integer) As Integer
            Return Ok(4, Function()
                             Doc().Options.NoCompression = False
                             Return 1
                         End Function)
        End Function

        Public Function CompressFonts(Compress As Integer) As Integer
            Return CompressImages(Compress)
        End Function

        ' Nothing to replace here: the fonts of the document stay as they are.
        Public Function ReplaceFonts(Options As Integer) As Integer
            Return Ok(4, Function() If(Doc() Is Nothing, 0, 1))
        End Function

        ' ---- whole files ----

        Public Function ExtractFilePagesEx(InputFileName As String, Password As String, OutputFileName As String, RangeList As String, Options As Integer) As Integer
            Return Ok(3, Function()
                             Dim S As PdfDocument = Open(InputFileName, Password, PdfDocumentOpenMode.Import)
                             Dim O As New PdfDocument
                             ErrCode = 3
                             For Each Part As String In RangeList.Split(","c)
                                 Dim AB As String() = Part.Split("-"c)
                                 For N As Integer = CInt(AB(0)) To Math.Min(CInt(AB(AB.Length - 1)), S.PageCount)
                                     O.AddPage(S.Pages(N - 1))
                                 Next
                             Next
                             SaveTo(O, OutputFileName)
                             Return 1
                         End Function)
        End Function

        Public Function AddToFileList(ListName As String, FileName As String) As Integer
            If Not Lists.ContainsKey(ListName) Then Lists(ListName) = New List(Of String)
            Lists(ListName).Add(FileName)
            Return Lists(ListName).Count
        End Function

        Public Function ClearFileList(ListName As String) As Integer
            Lists.Remove(ListName)
            Return 1
        End Function

        Public Function MergeFileList(ListName As String, OutputFileName As String) As Integer
            Return Ok(3, Function()
                             Dim O As New PdfDocument
                             For Each F As String In Lists(ListName)
                                 For Each P As PdfPage In Open(F, "", PdfDocumentOpenMode.Import).Pages
                                     O.AddPage(P)
                                 Next
                             Next
                             SaveTo(O, OutputFileName)
                             Return 1
                         End Function)
        End Function

        Public Function MergeFileListFast(ListName As String, OutputFileName As String) As Integer
            Return MergeFileList(ListName, OutputFileName)
        End Function

        Public Function TransformFile(InputFileName As String, Password As String, OutputFileName As String, TransformType As Integer, Options As Integer) As Integer
            Return Ok(1, Function()
                             Dim D As PdfDocument = Open(InputFileName, Password, PdfDocumentOpenMode.Modify)
                             D.SetPdfA()
                             SaveTo(D, OutputFileName)
                             Return 1
                         End Function)
        End Function

        ' ---- direct access ----

        Public Function DAOpenFile(FileName As String, Password As String) As Integer
            Return Ok(1, Function()
                             Dim D As PdfDocument = Open(FileName, Password, PdfDocumentOpenMode.Modify)
                             NextID += 1 : DAs(NextID) = D
                             Return NextID
                         End Function)
        End Function

        Public Function DAGetPageCount(FileHandle As Integer) As Integer
            Return Ok(4, Function() DAs(FileHandle).PageCount)
        End Function

        ' A page reference is the page's object number in the file.
        Public Function DAFindPage(FileHandle As Integer, Page As Integer) As Integer
            Return Ok(3, Function() DAs(FileHandle).Pages(Page - 1).Reference.ObjectNumber)
        End Function

        Public Function DACapturePage(FileHandle As Integer, PageRef As Integer) As Integer
            Return Ok(3, Function()
                             Dim Ps As PdfPages = DAs(FileHandle).Pages
                             Ps.Remove(Ps.Cast(Of PdfPage).First(Function(P) P.Reference.ObjectNumber = PageRef))
                             Return 1
                         End Function)
        End Function

        Public Function DASaveAsFile(FileHandle As Integer, OutputFileName As String) As Integer
            Return Ok(4, Function()
                             DAs(FileHandle) = SaveTo(DAs(FileHandle), OutputFileName)
                             Return 1
                         End Function)
        End Function

        Public Function DACloseFile(FileHandle As Integer) As Integer
            Return If(DAs.Remove(FileHandle), 1, 0)
        End Function

        ' ---- page geometry ----

        Private Function U() As Double
            Return {1.0, 72 / 25.4, 72.0}(Units)
        End Function

        Public Function SetMeasurementUnits(Units As Integer) As Integer
            If Units < 0 OrElse Units > 2 Then ErrCode = 3 : Return 0
            Me.Units = Units
            Return 1
        End Function

        Public Function SetOrigin(Origin As Integer) As Integer
            ' Any origin other than 1 (top-left) becomes 0 (bottom-left) in this stub, while the
            ' real library also accepts 2 (top-right) and 3 (bottom-right).
            Me.Origin = If(Origin = 1, 1, 0)
            Return 1
        End Function

        Public Function PageWidth() As Double
            Return Ok(4, Function() Pg().MediaBox.Width / U())
        End Function

        Public Function PageHeight() As Double
            Return Ok(4, Function() Pg().MediaBox.Height / U())
        End Function

        Public Function PageRotation() As Integer
            Return Ok(4, Function() ((Pg().Rotate Mod 360) + 360) Mod 360)
        End Function

        Public Function RotatePage(PageRotation As Integer) As Integer
            Return Ok(3, Function()
                             Pg().Rotate = ((PageRotation Mod 360) + 360) Mod 360
                             Return 1
                         End Function)
        End Function

        Public Function SetPageDimensions(Width As Double, Height As Double) As Integer
            Return Ok(4, Function()
                             Dim P As PdfPage = Pg(), B As PdfRectangle = P.MediaBox
                             P.MediaBox = Rect(B.X1, B.Y1, B.X1 + Width * U(), B.Y1 + Height * U())
                             P.Elements.Remove("/CropBox")
                             Return 1
                         End Function)
        End Function

        ' The page's content as one uncompressed stream.
        Private Shared Function Body(P As PdfPage) As Byte()
            Dim Ms As New MemoryStream
            For Each C As PdfContent In P.Contents
                Dim V As Byte() = If(C.Stream Is Nothing, {}, C.Stream.UnfilteredValue)
                Ms.Write(V, 0, V.Length)
                Ms.WriteByte(10)
            Next
            Return Ms.ToArray()
        End Function

        ' Puts the page's content inside q [M] cm ... Q.
        Private Shared Sub Wrap(P As PdfPage, M As Double())
            Dim Head As Byte() = Text.Encoding.ASCII.GetBytes("q " & String.Join(" ", M.Select(Function(V) V.ToString("0.#####", Inv))) & " cm" & vbLf)
            Dim Tail As Byte() = Text.Encoding.ASCII.GetBytes(vbLf & "Q" & vbLf)
            Dim B As Byte() = Head.Concat(Body(P)).Concat(Tail).ToArray()
            P.Contents.Elements.Clear()
            P.Contents.AppendContent().CreateStream(B)
        End Sub

        Private Shared Function Rect(X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As PdfRectangle
            Return New PdfRectangle(New XPoint(X1, Y1), New XPoint(X2, Y2))
        End Function

        Public Function ScaleContent(Factor As Double, OffsetX As Double, OffsetY As Double) As Integer
            Return Ok(4, Function()
                             Wrap(Pg(), {Factor, 0, 0, Factor, OffsetX * U(), OffsetY * U()})
                             Return 1
                         End Function)
        End Function

        ' Bakes /Rotate into the content and the media box (which then starts at 0,0); rotation becomes 0.
        Public Function NormalizePage(Options As Integer) As Integer
            Return Ok(4, Function()
                             Dim P As PdfPage = Pg(), B As PdfRectangle = P.MediaBox, R As Integer = ((P.Rotate Mod 360) + 360) Mod 360
                             Dim W As Double = B.Width, H As Double = B.Height, X1 As Double = B.X1, Y1 As Double = B.Y1
                             Dim M As Double() = {1, 0, 0, 1, -X1, -Y1}
                             If R = 90 Then M = {0, -1, 1, 0, -Y1, X1 + W}
                             If R = 180 Then M = {-1, 0, 0, -1, X1 + W, Y1 + H}
                             If R = 270 Then M = {0, 1, -1, 0, Y1 + H, -X1}
                             Wrap(P, M)
                             If P.Elements.ContainsKey("/CropBox") Then
                                 Dim C As PdfRectangle = P.CropBox
                                 Dim Xa As Double = M(0) * C.X1 + M(2) * C.Y1 + M(4), Ya As Double = M(1) * C.X1 + M(3) * C.Y1 + M(5)
                                 Dim Xb As Double = M(0) * C.X2 + M(2) * C.Y2 + M(4), Yb As Double = M(1) * C.X2 + M(3) * C.Y2 + M(5)
                                 P.CropBox = Rect(Math.Min(Xa, Xb), Math.Min(Ya, Yb), Math.Max(Xa, Xb), Math.Max(Ya, Yb))
                             End If
                             P.MediaBox = If(R Mod 180 = 0, Rect(0, 0, W, H), Rect(0, 0, H, W))
                             P.Elements.Remove("/Rotate")
                             Return 1
                         End Function)
        End Function

        ' ---- drawing (XGraphics works top-down in points from the media box's top-left corner) ----

        Public Function AddTrueTypeFont(FontName As String, Embed As Integer) As Integer
            Dim S As String() = FontName.Split(","c)
            Fonts.Add({S(0).Trim(), If(S.Length > 1, S(1).Trim(), "")})
            FontID = Fonts.Count
            Return FontID
        End Function

        Public Function SelectFont(FontID As Integer) As Integer
            If FontID < 1 OrElse FontID > Fonts.Count Then ErrCode = 3 : Return 0
            Me.FontID = FontID
            Return 1
        End Function

        Public Function SetTextSize(Size As Double) As Integer
            TextSize = Size
            Return 1
        End Function

        Public Function SetTextColor(Red As Double, Green As Double, Blue As Double) As Integer
            TextC = {Red, Green, Blue}
            Return 1
        End Function

        Public Function SetFillColor(Red As Double, Green As Double, Blue As Double) As Integer
            FillC = {Red, Green, Blue}
            Return 1
        End Function

        Public Function SetLineColor(Red As Double, Green As Double, Blue As Double) As Integer
            LineC = {Red, Green, Blue}
            Return 1
        End Function

        Public Function SetLineWidth(Width As Double) As Integer
            LineW = Width
            Return 1
        End Function

        Public Function SetTransparency(Percent As Integer) As Integer
            Transp = Math.Max(0, Math.Min(100, Percent))
            Return 1
        End Function

        Private Function Fnt() As XFont
            Dim F As String() = If(FontID > 0, Fonts(FontID - 1), {"DejaVu Sans", ""})
            Dim St As XFontStyleEx = If(F(1).IndexOf("Bold", StringComparison.OrdinalIgnoreCase) >= 0, XFontStyleEx.Bold, XFontStyleEx.Regular)
            If F(1).IndexOf("Italic", StringComparison.OrdinalIgnoreCase) >= 0 Then St = St Or XFontStyleEx.Italic
            Return New XFont(F(0), TextSize, St, New XPdfFontOptions(PdfFontEncoding.Unicode))
        End Function

        Private Function Col(C As Double()) As XColor
            Return XColor.FromArgb(CInt(255 * (100 - Transp) / 100), CInt(C(0) * 255), CInt(C(1) * 255), CInt(C(2) * 255))
        End Function

        Private Function PX(X As Double) As Double
            Return Pg().MediaBox.X1 + X * U()
        End Function

        Private Function PY(Y As Double) As Double
            Dim B As PdfRectangle = Pg().MediaBox
            Return If(Origin = 1, Y * U(), B.Height - Y * U()) - B.Y1
        End Function

        Private Function Draw(A As Action(Of XGraphics)) As Integer
            Return Ok(3, Function()
                             Using G As XGraphics = XGraphics.FromPdfPage(Pg(), XGraphicsPdfPageOptions.Append)
                                 A(G)
                             End Using
                             Return 1
                         End Function)
        End Function

        Public Function GetTextWidth(Text As String) As Double
            Return Ok(3, Function() XGraphics.CreateMeasureContext(New XSize(1, 1), XGraphicsUnit.Point, XPageDirection.Downwards).MeasureString(Text, Fnt()).Width / U())
        End Function

        ' Ascent + descent of the current font at the current size.
        Public Function GetTextHeight() As Double
            Return Ok(3, Function()
                             Dim M As XFontMetrics = Fnt().Metrics
                             Return (M.Ascent + Math.Abs(M.Descent)) * TextSize / M.UnitsPerEm / U()
                         End Function)
        End Function

        Public Function DrawText(X As Double, Y As Double, Text As String) As Integer
            Return DrawRotatedText(X, Y, 0, Text)
        End Function

        Public Function DrawRotatedText(X As Double, Y As Double, Angle As Double, Text As String) As Integer
            Return Draw(Sub(G)
                            Dim P As New XPoint(PX(X), PY(Y))
                            If Angle <> 0 Then G.RotateAtTransform(-Angle, P)
                            G.DrawString(Text, Fnt(), New XSolidBrush(Col(TextC)), P, XStringFormats.BaseLineLeft)
                        End Sub)
        End Function

        Public Function DrawBox(Left As Double, Top As Double, Width As Double, Height As Double, DrawOptions As Integer) As Integer
            Return Draw(Sub(G) G.DrawRectangle(If(DrawOptions = 1, Nothing, New XPen(Col(LineC), LineW * U())),
                                               If(DrawOptions = 0, Nothing, New XSolidBrush(Col(FillC))),
                                               PX(Left), PY(Top), Width * U(), Height * U()))
        End Function

        Public Function DrawLine(StartX As Double, StartY As Double, EndX As Double, EndY As Double) As Integer
            Return Draw(Sub(G) G.DrawLine(New XPen(Col(LineC), LineW * U()), PX(StartX), PY(StartY), PX(EndX), PY(EndY)))
        End Function

        ' ---- rendering ----

        Public Function RenderPageToFile(DPI As Integer, Page As Integer, Format As Integer, FileName As String) As Integer
            Return Ok(5, Function()
                             Dim Dir As String = Path.Combine(Path.GetTempPath(), "pdflib" & Guid.NewGuid().ToString("N"))
                             Directory.CreateDirectory(Dir)
                             Try
                                 Dim Src As String = Path.Combine(Dir, "in.pdf"), Outp As String = Path.Combine(Dir, "out"), Res As Byte()
                                 Docs(Cur) = SaveTo(Doc(), Src)
                                 ErrCode = 5
                                 Dim Pn As String = String.Format("-f {0} -l {0} ", Page)
                                 If Format = 4 Then
                                     Run("pdftops", "-eps " & Pn & """" & Src & """ """ & Outp & ".eps""")
                                     Res = File.ReadAllBytes(Outp & ".eps")
                                 Else
                                     Dim Kind As String = {"png", "jpeg", "png", "png", "", "png", "png", "tiff"}(Format)
                                     Run("pdftoppm", "-r " & DPI & " " & Pn & "-" & Kind & " -singlefile """ & Src & """ """ & Outp & """")
                                     Outp &= "." & {"png", "jpg", "png", "png", "", "png", "png", "tif"}(Format)
                                     Res = File.ReadAllBytes(Outp)
                                     If Format = 0 OrElse Format = 2 OrElse Format = 3 OrElse Format = 6 Then Res = Convert(Outp, Format, DPI)
                                 End If
                                 File.WriteAllBytes(FileName, Res)
                             Finally
                                 Directory.Delete(Dir, True)
                             End Try
                             Return 1
                         End Function)
        End Function

        Private Shared Sub Run(Exe As String, Args As String)
            Using P As Process = Process.Start(New ProcessStartInfo(Exe, Args) With {.UseShellExecute = False, .CreateNoWindow = True})
                P.WaitForExit()
                If P.ExitCode <> 0 Then Throw New IOException(Exe)
            End Using
        End Sub

        ' BMP, GIF, or a WMF/EMF metafile that holds the bitmap (24-bit DIB).
        Private Shared Function Convert(Png As String, Format As Integer, DPI As Integer) As Byte()
            Dim Ms As New MemoryStream
            Using B As New SD.Bitmap(Png), C As SD.Bitmap = B.Clone(New SD.Rectangle(0, 0, B.Width, B.Height), SD.Imaging.PixelFormat.Format24bppRgb)
                If Format = 6 Then C.Save(Ms, SD.Imaging.ImageFormat.Gif) : Return Ms.ToArray()
                C.Save(Ms, SD.Imaging.ImageFormat.Bmp)
                If Format = 0 Then Return Ms.ToArray()
                Dim Dib As Byte() = Ms.ToArray().Skip(14).ToArray(), W As Integer = C.Width, H As Integer = C.Height
                Dim Hdr As Integer = BitConverter.ToInt32(Ms.ToArray(), 10) - 14
                Dim O As New BinaryWriter(New MemoryStream)
                If Format = 3 Then
                    Dim Rec As Integer = 80 + Dib.Length
                    For Each V As Integer In {1, 108, 0, 0, W - 1, H - 1, 0, 0, W * 2540 \ DPI - 1, H * 2540 \ DPI - 1, &H464D4520, &H10000, 108 + Rec + 20, 3}
                        O.Write(V)
                    Next
                    O.Write(1S) : O.Write(0S)
                    For Each V As Integer In {0, 0, 0, DPI * 10, DPI * 10, 254, 254, 0, 0, 0, 254000, 254000,
                                              81, Rec, 0, 0, W - 1, H - 1, 0, 0, 0, 0, W, H, 80, Hdr, 80 + Hdr, Dib.Length - Hdr, 0, &HCC0020, W, H}
                        O.Write(V)
                    Next
                    O.Write(Dib)
                    For Each V As Integer In {14, 20, 0, 16, 20}
                        O.Write(V)
                    Next
                Else
                    Dim Blt As Integer = 13 + Dib.Length \ 2
                    Dim Words As Short() = {0S, 0S, 0S, CShort(W), CShort(H), CShort(DPI), 0S, 0S}
                    O.Write(&H9AC6CDD7UI)
                    Dim Sum As Integer = &HCDD7 Xor &H9AC6
                    For Each V As Short In Words
                        O.Write(V) : Sum = Sum Xor (V And &HFFFF)
                    Next
                    O.Write(CUShort(Sum))
                    O.Write(1S) : O.Write(9S) : O.Write(&H300S) : O.Write(9 + 5 + 5 + Blt + 3) : O.Write(0S) : O.Write(Blt) : O.Write(0S)
                    O.Write(5) : O.Write(&H20BS) : O.Write(0S) : O.Write(0S)
                    O.Write(5) : O.Write(&H20CS) : O.Write(CShort(H)) : O.Write(CShort(W))
                    O.Write(Blt) : O.Write(&HB41S) : O.Write(&HCC0020)
                    For Each V As Integer In {H, W, 0, 0, H, W, 0, 0}
                        O.Write(CShort(V))
                    Next
                    O.Write(Dib)
                    O.Write(3) : O.Write(0S)
                End If
                Return CType(O.BaseStream, MemoryStream).ToArray()
            End Using
        End Function

        ' ---- layers (optional content groups); an ID is the group's object number ----

        Private Function OCP() As PdfDictionary
            Return Doc().Internals.Catalog.Elements.GetDictionary("/OCProperties")
        End Function

        Private Function OCGRef(ID As Integer) As PdfReference
            Return OCP().Elements.GetArray("/OCGs").Elements.OfType(Of PdfReference).First(Function(R) R.ObjectNumber = ID)
        End Function

        ' Takes the group out of an array (and the arrays inside it).
        Private Shared Sub Strip(A As PdfArray, ID As Integer)
            For I As Integer = A.Elements.Count - 1 To 0 Step -1
                Dim It As PdfItem = A.Elements(I)
                If TypeOf It Is PdfReference AndAlso CType(It, PdfReference).ObjectNumber = ID Then
                    A.Elements.RemoveAt(I)
                ElseIf TypeOf It Is PdfArray Then
                    Strip(CType(It, PdfArray), ID)
                End If
            Next
        End Sub

        ' Puts the group in (or takes it out of) the array Name of the default configuration /D.
        Private Function Mark(ID As Integer, Name As String, Present As Boolean) As Integer
            Return Ok(3, Function()
                             Dim R As PdfReference = OCGRef(ID), D As PdfDictionary = OCP().Elements.GetDictionary("/D")
                             Dim A As PdfArray = D.Elements.GetArray(Name)
                             If A Is Nothing Then A = New PdfArray(Doc()) : D.Elements(Name) = A
                             Strip(A, ID)
                             If Present Then A.Elements.Add(R)
                             Return 1
                         End Function)
        End Function

        Public Function OptionalContentGroupCount() As Integer
            Return Ok(4, Function()
                             Dim P As PdfDictionary = OCP()
                             Return If(P Is Nothing, 0, P.Elements.GetArray("/OCGs").Elements.Count)
                         End Function)
        End Function

        Public Function GetOptionalContentGroupID(Index As Integer) As Integer
            Return Ok(3, Function() CType(OCP().Elements.GetArray("/OCGs").Elements(Index - 1), PdfReference).ObjectNumber)
        End Function

        Public Function GetOptionalContentGroupName(ID As Integer) As String
            Return If(Ok(3, Function() CType(OCGRef(ID).Value, PdfDictionary).Elements.GetString("/Name")), "")
        End Function

        Public Function SetOptionalContentGroupName(ID As Integer, NewName As String) As Integer
            Return Ok(3, Function()
                             CType(OCGRef(ID).Value, PdfDictionary).Elements("/Name") = New PdfString(NewName, PdfStringEncoding.Unicode)
                             Return 1
                         End Function)
        End Function

        Public Function SetOptionalContentGroupVisible(ID As Integer, Visible As Integer) As Integer
            Return Mark(ID, "/OFF", Visible = 0) And Mark(ID, "/ON", Visible <> 0)
        End Function

        Public Function SetOptionalContentGroupLocked(ID As Integer, Locked As Integer) As Integer
            Return Mark(ID, "/Locked", Locked <> 0)
        End Function

        ' The group leaves the document's layer list; content marked with it is then shown as ordinary content.
        Public Function DeleteOptionalContentGroup(ID As Integer) As Integer
            Return Ok(3, Function()
                             OCGRef(ID)
                             Dim P As PdfDictionary = OCP(), D As PdfDictionary = P.Elements.GetDictionary("/D")
                             Strip(P.Elements.GetArray("/OCGs"), ID)
                             For Each K As String In {"/ON", "/OFF", "/Locked", "/Order"}
                                 If D.Elements.GetArray(K) IsNot Nothing Then Strip(D.Elements.GetArray(K), ID)
                             Next
                             Return 1
                         End Function)
        End Function

        Public Function PageHasOptionalContentGroup(ID As Integer) As Integer
            Return Ok(4, Function()
                             Dim Pr As PdfDictionary = Pg().Resources.Elements.GetDictionary("/Properties")
                             Return If(Pr IsNot Nothing AndAlso Pr.Elements.Values.OfType(Of PdfReference).Any(Function(R) R.ObjectNumber = ID), 1, 0)
                         End Function)
        End Function

        ' Resolves a family name (as "DejaVu Sans" or "DejaVuSans") to a .ttf/.otf file under /usr/share/fonts, with its
        ' Bold/Italic faces as the file name (Family-Style) tells them, the shortest name first; missing faces are
        ' simulated, a missing family falls back to DejaVu Sans.
        Private Class FontFiles
            Implements IFontResolver
            Private ReadOnly Faces As New Dictionary(Of String, String)

            Sub New()
                For Each F As String In Directory.GetFiles("/usr/share/fonts", "*.?tf", SearchOption.AllDirectories).OrderBy(Function(X) X.Length)
                    Dim N As String = Path.GetFileNameWithoutExtension(F), I As Integer = N.IndexOf("-"c)
                    Dim St As String = If(I < 0, "", N.Substring(I + 1))
                    Dim K As String = If(I < 0, N, N.Substring(0, I)).ToLowerInvariant() & "|" & (If(St.Contains("Bold"), 1, 0) + If(St.Contains("Italic") OrElse St.Contains("Oblique"), 2, 0))
                    If Not Faces.ContainsKey(K) Then Faces(K) = F
                Next
            End Sub

            Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Dim S As Integer = If(isBold, 1, 0) + If(isItalic, 2, 0)
                For Each Fam As String In {familyName.Replace(" ", "").ToLowerInvariant(), "dejavusans"}
                    For Each G As Integer In {S, S And 1, S And 2, 0}
                        If Faces.ContainsKey(Fam & "|" & G) Then Return New FontResolverInfo(Faces(Fam & "|" & G), isBold AndAlso (G And 1) = 0, isItalic AndAlso (G And 2) = 0)
                    Next
                Next
                Return New FontResolverInfo(Faces.Values.First(), isBold, isItalic)
            End Function

            Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
                Return File.ReadAllBytes(faceName)
            End Function
        End Class

    End Class

End Namespace
