''' <summary>
''' An about form that fills its fields from shared program values, centers itself over its owner
''' each time it is shown, and hides rather than closes when the user closes it, so the same
''' instance can be shown again.
''' </summary>
Public Class FOknoOProgramme
    Private Sub FOknoOProgramme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Centers on the owner, e.g. owner X=100, width 800, form width 400 gives 100+400-200=300.
        If Me.Owner IsNot Nothing Then Me.Location = New System.Drawing.Point(CInt(Me.Owner.Location.X + (Me.Owner.Width / 2) - (Me.Width / 2)), CInt(Me.Owner.Location.Y + (Me.Owner.Height / 2) - (Me.Height / 2)))

        TXT_Name.Text = NamePrograma
        TXT_Versia.Text = VersionPrograma
        Text_Email.Text = EmailPrograma
        TXT_Site.Text = SaitPrograma
        If LangPrograma = LangProgramaRus Then TXT_AboutRUS.Visible = True Else TXT_AboutRUS.Visible = False
    End Sub

    Private Sub FOknoOProgramme_FormClosing(Sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' The owner is re-enabled whatever the close reason.
        If Me.Owner IsNot Nothing Then Me.Owner.Enabled = True

        ' Only a user close is turned into a hide; other close reasons let the form close.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Sender.Hide()
        End If
    End Sub

    Private Sub FOknoOProgramme_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        On Error Resume Next
        ' Load runs once per instance, so this repeats the centering for later showings of the
        ' hidden form.
        If Me.Owner IsNot Nothing Then Me.Location = New System.Drawing.Point(CInt(Me.Owner.Location.X + (Me.Owner.Width / 2) - (Me.Width / 2)), CInt(Me.Owner.Location.Y + (Me.Owner.Height / 2) - (Me.Height / 2)))
    End Sub

    Private Sub Label_Site_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Site.Click
        On Error Resume Next
        ShellExecute(Me.Handle.ToInt32, "open", TXT_Site.Text, "", "", SW_SHOW)
    End Sub

End Class
