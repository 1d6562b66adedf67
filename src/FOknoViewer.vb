' Shows the file selected in the current row of the FOknoNumberPDF table in the ControlViewerPDF
' control, passing along its path, its algorithm and the requested page. While the viewer is open
' FOknoNumberPDF stays disabled, and closing the viewer re-enables it and hides its progress bar.
' The window size is saved to an INI section on every close but is restored only when a settings
' checkbox is checked. Escape closes the form whether the form or the viewer control has focus.
Option Strict Off
Option Explicit On

Friend Class FOknoViewer
    Inherits System.Windows.Forms.Form

    Sub FOknoViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' FormClosing writes to this same INI path and section.
        Dim aFileINI As String = PutPapkaSaveOpenINI & kdmINI.FileINI
        Dim aRazdelini As String = kdmINI.NameSekciiNastroiki

        ' If a stored value is empty or not numeric, the conversion fails and On Error Resume Next
        ' skips that assignment, so the designer size stays.
        If FOknoParentNastroika.Check_SaveKoordinatiOknoProsmotr.CheckState = CheckState.Checked Then
            Me.Width = UniGetINI(aFileINI, aRazdelini, "FOknoViewer_Width", "")
            Me.Height = UniGetINI(aFileINI, aRazdelini, "FOknoViewer_Height", "")
        End If
    End Sub

    Private Sub FOknoViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        ' Razmer okna pishetsia pri zakritii: posle zakritia okna ego uzhe ne prochitat'
        UniWriteINI(PutPapkaSaveOpenINI & kdmINI.FileINI, kdmINI.NameSekciiNastroiki, "FOknoViewer_Width", CStr(Me.Width))
        UniWriteINI(PutPapkaSaveOpenINI & kdmINI.FileINI, kdmINI.NameSekciiNastroiki, "FOknoViewer_Height", CStr(Me.Height))

        With FOknoNumberPDF
            .ProgressBar.Visible = False
            .Enabled = True
        End With

    End Sub
    Sub SubStart(ByVal NomerStranica As String, ByVal Trumbo As Boolean)
        On Error Resume Next
        ' If there is no current cell, these reads fail and the variables stay Nothing, which
        ' compares equal to "", so the form just closes.
        Dim aNamefile As String = FOknoNumberPDF.Tablica.Item(StolbecName, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
        Dim aPutFile As String = FOknoNumberPDF.Tablica.Item(StolbecFullPut, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value
        Dim aAlgoritm As String = FOknoNumberPDF.Tablica.Item(StolbecTablFileDA, FOknoNumberPDF.Tablica.CurrentCell.RowIndex).Value

        If aPutFile <> "" Then
            Me.Show()
            Me.Text = aNamefile
            ' DoEvents lets the form paint with its title before the viewer starts loading.
            System.Windows.Forms.Application.DoEvents()
            ' Re-enabled in FormClosing.
            FOknoNumberPDF.Enabled = False
            ControlViewerPDF.Algoritm = aAlgoritm
            ControlViewerPDF.SubStart(NomerStranica, aPutFile, Trumbo)
        Else
            Close()
        End If
    End Sub

    Private Sub FOknoViewer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the form's Escape handling for when the viewer control has focus.
    ''' </summary>
    Private Sub ControlViewerPDF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ControlViewerPDF.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
End Class
