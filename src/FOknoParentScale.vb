''' <summary>
''' Panel form that is embedded in the main window's PictureParent area and starts or stops the
''' page-format scaling job. Both Start buttons share one handler. It refuses to run while
''' FOknoNumberPDF.Tablica has no rows, clears the shared Prervat flag, runs SubStartScale with True
''' only for the Save As button, and then refreshes the thumbnails. Stop only sets Prervat.
''' </summary>
Public Class FOknoParentScale

    Private Sub FOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Location = New System.Drawing.Point(0, 0)
    End Sub

    Public Sub SubStartForm()
        On Error Resume Next
        ' SetParent runs before Show, so the form first appears inside PictureParent, at the 0,0
        ' position its Load handler gives it.
        SetParent(Handle.ToInt32, FOknoNumberPDF.PictureParent.Handle.ToInt32)
        Show()
    End Sub

    ' Только числа.
    Private Sub Text_ViborPage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_ViborPage.KeyPress
        On Error Resume Next
        Dim Znak As Short = Asc(e.KeyChar)
        Znak = ProverkaTolkoCifraTireMnogoZapitai(sender.Text, Znak)
        e.KeyChar = Chr(Znak)
        If Znak = 0 Then e.Handled = True
    End Sub

    Private Sub Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click, Button_StartSaveAs.Click
        On Error Resume Next
        If FOknoNumberPDF.Tablica.Rows.Count = 0 Then
            MsgBox(FOknoNumberPDF.MSG0013.Text, MsgBoxStyle.Exclamation + MsgBoxStyle.SystemModal + MsgBoxStyle.OkOnly, NamePrograma)
            Exit Sub
        End If
        Prervat = False
        FOknoParentScaleModul.SubStartScale(sender Is Button_StartSaveAs)
        FOknoNumberPDFModulThrumbo.SubShowThumbo()
    End Sub

    Private Sub Button_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop.Click
        On Error Resume Next
        Prervat = True
    End Sub

End Class
