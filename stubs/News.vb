' Stand-in for the maker's news client (kdmnews.GetNews), whose news server can't be had: the news are read from the local
' folder (all its files) or file that the site argument names (nothing when it is empty); ShowFormNews shows what was read.
Namespace kdmnews
    Public Class GetNews
        Private Novosti As String = ""
        Private NameProgram As String = ""

        Public Sub ReaderGetNewsAll(ByVal PutPapka As String, ByVal Owner As System.Windows.Forms.Form, ByVal NameProgram As String, ByVal Sait As String, ByVal Tmsec As String, ByVal TipNews As Integer, ByVal MsgProchitano As String)
            Me.NameProgram = NameProgram
            If Sait = "" Then Exit Sub
            If Directory.Exists(Sait) Then
                Novosti = String.Join(vbCrLf & vbCrLf, Directory.GetFiles(Sait).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)))
            ElseIf File.Exists(Sait) Then
                Novosti = File.ReadAllText(Sait)
            End If
        End Sub

        Public Sub ShowFormNews()
            Dim Okno As New System.Windows.Forms.Form With {.Text = NameProgram, .Width = 500, .Height = 400}
            Okno.Controls.Add(New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = System.Windows.Forms.ScrollBars.Vertical, .Dock = System.Windows.Forms.DockStyle.Fill, .Text = Novosti})
            Okno.Show()
        End Sub
    End Class
End Namespace
