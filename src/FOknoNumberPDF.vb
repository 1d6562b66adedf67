Imports System.Windows.Forms

Imports NumberPDF.FOknoNumberPDFModul
Imports NumberPDF.FOknoParentNumberModulStart

Public Class FOknoNumberPDF
    Inherits System.Windows.Forms.Form

#Region " Rabota s oknom "

    ' Funkcia sozdania progesa v panele zagolovka
    Sub SubStartForMnumberPDF()
        If ProverkaStartForma Then
            SubStartForma()
        End If
        Me.BtnOpenFail.Image = My.Resources.PDF
        PicVibranaya.Visible = False
    End Sub

#End Region

End Class
