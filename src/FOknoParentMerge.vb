''' <summary>
''' Embeds this form inside FOknoNumberPDF.PictureParent and starts merge runs from it. The radio
''' buttons enable the page box, and its keystrokes are filtered through
''' ProverkaTolkoCifraTireMnogoZapitai. Both start buttons require rows in FOknoNumberPDF.Tablica,
''' then clear the shared Prervat flag and call SubStartMerge and SubShowThumbo in that order. Stop
''' only sets Prervat to True.
''' </summary>
Public Class FOknoParentMerge
    Private Sub FOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Load fires on the first Show, after SetParent, so this puts the form at the host's
        ' top-left corner.
        Me.Location = New Point(0, 0)
    End Sub

    Public Sub SubStartForm()
        On Error Resume Next
        SetParent(Me.Handle.ToInt32, FOknoNumberPDF.PictureParent.Handle.ToInt32)
        Me.Show()
    End Sub

    Private Sub Vibor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option_ViborFile.CheckedChanged, Option_AllFile.CheckedChanged
        On Error Resume Next
        If Option_ViborFile.Checked = True Then
            Me.Text_ViborPage.Enabled = True
        Else
            Me.Text_ViborPage.Enabled = False
        End If
    End Sub

    Private Sub Text_ViborPage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_ViborPage.KeyPress
        On Error Resume Next
        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        ' A returned 0 rejects the key; any other value is written back as the typed character.
        KeyAscii = ProverkaTolkoCifraTireMnogoZapitai(sender.Text, KeyAscii)
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click
        On Error Resume Next
        If FOknoNumberPDF.Tablica.Rows.Count = 0 Then
            MsgBox(FOknoNumberPDF.MSG0013.Text, MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, NamePrograma)
            Exit Sub
        End If
        ' Cleared so a True left by an earlier Stop click is not carried into this run.
        Prervat = False
        SubStartMerge(False)
        SubShowThumbo()
    End Sub

    Private Sub Button_SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StartSaveAs.Click
        On Error Resume Next
        If FOknoNumberPDF.Tablica.Rows.Count = 0 Then
            MsgBox(FOknoNumberPDF.MSG0013.Text, MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, NamePrograma)
            Exit Sub
        End If
        Prervat = False
        ' Passes True here and False from Button_Start.
        SubStartMerge(True)
        SubShowThumbo()
    End Sub

    Private Sub Button_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop.Click
        On Error Resume Next
        Prervat = True
    End Sub
End Class
