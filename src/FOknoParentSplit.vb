''' <summary>
''' Hosts a panel that is embedded into FOknoNumberPDF.PictureParent through SetParent and shown
''' there by SubStartForm. Its option buttons switch related inputs on and off, and two text boxes
''' filter each keystroke through a shared check routine. Start refuses to run when
''' FOknoNumberPDF.Tablica has no rows; otherwise it clears the shared Prervat flag, runs
''' SubStartSplit and then SubShowThumbo. Stop only sets Prervat to True.
''' </summary>
Public Class FOknoParentSplit


  Private Sub FOkno_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

      On Error Resume Next

      ' Load fires when SubStartForm calls Show, so the form is placed at the corner of its new
      ' parent.
      Me.Left = 0
      Me.Top = 0

  End Sub

  Public Sub SubStartForm()

      On Error Resume Next

      ' The parent is set before Show so the form first appears inside PictureParent.
      SetParent(Me.Handle.ToInt32(), FOknoNumberPDF.PictureParent.Handle.ToInt32())
      Me.Show()

  End Sub

  Private Sub Option_Page_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Option_AllPage.CheckedChanged, Option_ViborPage.CheckedChanged

      On Error Resume Next

      ' The page text box is usable only while the selected-pages option is checked.
      If Me.Option_ViborPage.Checked = True Then
          Me.Text_ViborPage.Enabled = True
      Else
          Me.Text_ViborPage.Enabled = False
      End If

  End Sub

  Private Sub Text_ViborPage_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text_ViborPage.KeyPress

      On Error Resume Next

      Dim KeyAsc As Short
      ' The filter returns a key code; 0 rejects the key and swallows it, any other value replaces
      ' the typed character.
      KeyAsc = Asc(e.KeyChar)
      KeyAsc = ProverkaTolkoCifraTireMnogoZapitai(sender.Text, KeyAsc)
      e.KeyChar = Chr(KeyAsc)
      If KeyAsc = 0 Then e.Handled = True

  End Sub

  Private Sub Option_SplitPustoiPage_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Option_SplitPustoiPage.CheckedChanged, Option_SplitChetniePage.CheckedChanged,Option_SplitNeChetniePage.CheckedChanged

      On Error Resume Next

      ' Check_SplitOneFile applies only to odd or even page splits.
      If Me.Option_SplitNeChetniePage.Checked = True Or Me.Option_SplitChetniePage.Checked = True Then
          Me.Check_SplitOneFile.Enabled = True
      Else
          Me.Check_SplitOneFile.Enabled = False
      End If
      ' Blank-page scanning and the pixel frame apply only to the blank-page split.
      If Option_SplitPustoiPage.Checked = True Then
          Me.Check_SplitScanPustoiPage.Enabled = True
          Me.FramePicselPage.Enabled = True
      Else
          Me.Check_SplitScanPustoiPage.Enabled = False
          Me.FramePicselPage.Enabled = False
      End If

  End Sub

  Private Sub Text_ProcentPicselPage_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text_ProcentPicselPage.KeyPress

      On Error Resume Next

      Dim KeyAsc As Short
      KeyAsc = Asc(e.KeyChar)
      ' Same key pattern as the page box, with a different check routine.
      KeyAsc = ProverkaTolkoCifraOdinZapitai(sender.Text, KeyAsc)
      e.KeyChar = Chr(KeyAsc)
      If KeyAsc = 0 Then e.Handled = True

  End Sub

  Private Sub Button_Save_Click(sender As System.Object, e As System.EventArgs) Handles Button_Start.Click
      On Error Resume Next

      ' An empty table shows a critical message and nothing runs.
      If FOknoNumberPDF.Tablica.Rows.Count = 0 Then
          MsgBox(FOknoNumberPDF.MSG0013.Text, MsgBoxstyle.SystemModal + MsgBoxstyle.Critical, NamePrograma)
          Exit Sub
      End If

      ' Cleared before the split starts; Button_Stop sets it True.
      Prervat = False

      SubStartSplit()

      SubShowThumbo()

  End Sub

  Private Sub Button_Stop_Click(sender As System.Object, e As System.EventArgs) Handles Button_Stop.Click
      On Error Resume Next
      Prervat = True
  End Sub

End Class
