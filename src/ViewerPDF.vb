' Prosmotr PDF: stranica Stranica risuetsia cherez PDFLib vo vremennii PNG i pokazivaetsia v Picture; knopki < > listaiut stranici
Public Class ViewerPDF
    Inherits System.Windows.Forms.UserControl

    Public Property Algoritm As String
    Public Property ControlStart As Boolean
    Public Property NameFile As String
    Public Property PageCount As Integer
    Public Property PathFile As String
    Public Property Stranica As Integer
    Private Trumbo As Boolean
    Friend Picture As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.Gray}
    Friend WithEvents ButtonNazad As New Button With {.Text = "<", .Dock = DockStyle.Left}
    Friend WithEvents ButtonVpered As New Button With {.Text = ">", .Dock = DockStyle.Right}
    Friend LabelStranica As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Dim Panel As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        ' WinForms docks the last control of a collection first, so the Fill label, listed first,
        ' is placed last and takes the space between the buttons. The same holds for Picture and
        ' the bottom Panel below.
        Panel.Controls.AddRange({LabelStranica, ButtonNazad, ButtonVpered})
        Controls.AddRange({Picture, Panel})
    End Sub

    Public Sub SubStart(ByVal NomerStranica As String, ByVal PutFile As String, ByVal Trumbo As Boolean)
        PathFile = PutFile
        NameFile = IO.Path.GetFileName(PutFile)
        Me.Trumbo = Trumbo
        ' Val reads only the leading number, so "12a" gives 12 and an empty string gives 0, which
        ' SubShowStranica raises to page 1.
        Stranica = CInt(Val(NomerStranica))
        ControlStart = True
        SubShowStranica()
    End Sub

    Sub SubShowStranica()
        On Error Resume Next
        Dim aFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "NumberPDFViewer.png")
        ' The file is loaded again for every page shown and removed right after rendering, so
        ' nothing stays loaded between page turns.
        Dim ID As Integer = PDFLib.LoadFromFile(PathFile, Password)
        If ID = 0 Then Exit Sub
        PageCount = PDFLib.PageCount()
        ' Clamp example: page 0 becomes 1, and page 9 of 7 becomes 7, so pressing a button at
        ' either end redraws the same page.
        Stranica = Math.Max(1, Math.Min(Stranica, PageCount))
        LabelStranica.Text = Stranica & " / " & PageCount
        ' Thumbnail mode renders at 36 dpi, normal viewing at 96.
        PDFLib.RenderPageToFile(If(Trumbo, 36, 96), Stranica, 5, aFile)
        PDFLib.RemoveDocument(ID)
        If Picture.Image IsNot Nothing Then Picture.Image.Dispose()
        ' The image is built from a copy of the bytes, so the temporary file is not held open and
        ' can be deleted on the next line.
        Picture.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(aFile)))
        IO.File.Delete(aFile)
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNazad.Click, ButtonVpered.Click
        ' No range check is made here; SubShowStranica clamps the page.
        Stranica += If(sender Is ButtonVpered, 1, -1)
        SubShowStranica()
    End Sub

    ' Klavishi s knopok (Esc) idut v KeyPress kontrola
    Private Sub Button_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ButtonNazad.KeyPress, ButtonVpered.KeyPress
        OnKeyPress(e)
    End Sub
End Class
