' Stand-in for the maker's update client (kdmupdate.GetUpdate), whose update server can't be had: the version text is read
' from the local file PutFileVersion (nothing when it is empty); when it is newer than NomerVersion, MsgVersia6 (an update is
' there) and MsgVersia7 (the question) are shown, and on Yes MsgVersia8 with the site.
Namespace kdmupdate
    Public Class GetUpdate
        Public Sub GetUpdate(ByVal Owner As System.Windows.Forms.Form, ByVal NameProgram As String, ByVal Sait As String, ByVal MsgVersia6 As String, ByVal MsgVersia7 As String, ByVal MsgVersia8 As String, ByVal Icon1 As System.Drawing.Icon, ByVal Icon2 As System.Drawing.Icon, ByVal PutFileVersion As String, ByVal NomerVersion As String, ByVal Tmsec As String, ByVal TipUpdate As Integer)
            If PutFileVersion = "" OrElse Not File.Exists(PutFileVersion) Then Exit Sub
            Dim Novaia As String = File.ReadAllText(PutFileVersion).Trim()
            Dim a, b As Version
            Dim Novee As Boolean = If(Version.TryParse(Novaia, a) And Version.TryParse(NomerVersion, b), a > b, String.CompareOrdinal(Novaia, NomerVersion) > 0)
            If Not Novee Then Exit Sub
            If MsgBox(MsgVersia6 & " " & Novaia & vbCrLf & MsgVersia7, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, NameProgram) = MsgBoxResult.Yes Then
                MsgBox(MsgVersia8 & vbCrLf & Sait, MsgBoxStyle.Information, NameProgram)
            End If
        End Sub
    End Class
End Namespace
