' Miniatiura pervoi stranici faila PDF
Public Class ThumboPDF
    Inherits UserControl

    Friend Picture As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
    Public FileName As String = ""

    Public Sub New()
        BorderStyle = BorderStyle.FixedSingle
        BackColor = SystemColors.AppWorkspace
        Controls.Add(Picture)
        ' Clicks on the picture, which covers the whole control, are raised as clicks on the
        ' control itself, so its Click handlers fire.
        AddHandler Picture.Click, Sub(sender, e) OnClick(e) ' klik po kartinke - klik po miniatiure
    End Sub

    Public Sub SubShow(ByVal PutFile As String)
        On Error Resume Next
        FileName = PutFile
        ' The previous image is disposed before being replaced. With an empty path the thumbnail
        ' stays blank, but FileName still changes.
        If Picture.Image IsNot Nothing Then Picture.Image.Dispose()
        Picture.Image = Nothing
        If PutFile = "" Then Exit Sub
        Dim ReadFile As Integer = PDFLib.LoadFromFile(PutFile, Password)
        If ReadFile = 0 Then Exit Sub
        Dim PutPNG As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "NumberPDF_Thumbo.png")
        If PDFLib.RenderPageToFile(30, 1, 5, PutPNG) <> 0 Then
            Using Kartinka As Image = Image.FromFile(PutPNG)
                ' Image.FromFile keeps the file open, so a copy is kept and the loaded image is
                ' disposed before the temporary PNG is deleted.
                Picture.Image = New Bitmap(Kartinka)
            End Using
        End If
        ' The document is removed whether or not rendering worked.
        PDFLib.RemoveDocument(ReadFile)
        UnicodeDeleteFile(PutPNG)
    End Sub

End Class
