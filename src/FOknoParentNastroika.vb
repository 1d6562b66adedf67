''' <summary>
''' Sets up a settings panel that is embedded inside the PictureParent box of FOknoNumberPDF, so
''' SubStartForm must be called to reparent and show it. The defaults button only ticks the option
''' boxes, and the save button hands persistence to FOknoParentNastroikaModulINI. Every handler uses
''' On Error Resume Next, so failures pass silently.
''' </summary>
Public Class FOknoParentNastroika
    Private Sub FOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Load fires on the first Show, which SubStartForm issues after reparenting, so this
        ' origin is the top-left of the host box.
        Me.Location = New Point(0, 0)
    End Sub
    Public Sub SubStartForm()
        On Error Resume Next

        ' Reparenting must come before Show so the form first appears inside the host rather than
        ' as a separate window.
        SetParent(Me.Handle.ToInt32, My.Forms.FOknoNumberPDF.PictureParent.Handle.ToInt32)

        Me.Show()
    End Sub

    Private Sub Button_PoUmolsaniu_Click(sender As Object, e As EventArgs) Handles Button_PoUmolsaniu.Click
        On Error Resume Next

        ' Nothing is written here; the ticked defaults are kept only if Save is clicked
        ' afterwards.
        Me.Check_ShowMsgOpenFolder.CheckState = CheckState.Checked
        Me.Check_ShowMsgJob.CheckState = CheckState.Checked
        Me.Check_NumberOknoProsmotr.CheckState = CheckState.Checked

        Me.Check_IgnorDublicatNameFile.CheckState = CheckState.Checked

        Me.Check_Normalizacia.CheckState = CheckState.Checked

        Me.Check_SaveKoordinatiFOknoNumberPDF.CheckState = CheckState.Checked
        Me.Check_SaveKoordinatiOknoProsmotr.CheckState = CheckState.Checked

        Me.Check_ProverkaObnovlenia.CheckState = CheckState.Checked

        Me.Check_DeystvieZamenaFont.CheckState = CheckState.Checked
        Me.Check_DeystvieTransformFile.CheckState = CheckState.Checked


        MsgBox("Готово.", MsgBoxStyle.Information, NamePrograma)
    End Sub

    Private Sub Button_Save_Click(sender As Object, e As EventArgs) Handles Button_Save.Click
        On Error Resume Next

        ' The confirmation shows only on a True result; a False result or a swallowed error gives
        ' no message.
        If FOknoParentNastroikaModulINI.SubSohranitNastroikiOknoParentNastroika() = True Then
            MsgBox(MSGsave.Text, MsgBoxStyle.Information, NamePrograma)
        End If
    End Sub

    Private Sub Button_ShowNews_Click(sender As Object, e As EventArgs) Handles Button_ShowNews.Click
        On Error Resume Next

        DLLNews.ShowFormNews()
    End Sub
End Class
