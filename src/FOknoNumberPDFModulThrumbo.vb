''' <summary>
''' Shows the preview of the table's current file by passing its full path to ThumboPDF.SubShow;
''' with no rows or no current cell it passes an empty path.
''' </summary>
Module FOknoNumberPDFModulThrumbo

    ' Pokazat' pervuiu stranicu aktivnogo faila tablici
    Public Sub SubShowThumbo()
        On Error Resume Next
        Dim PutFile As String = ""
        With FOknoNumberPDF.Tablica
            If .Rows.Count > 0 And .CurrentCell IsNot Nothing Then PutFile = .Item(StolbecFullPut, .CurrentCell.RowIndex).Value
        End With
        FOknoNumberPDF.ThumboPDF.SubShow(PutFile)
    End Sub

End Module
