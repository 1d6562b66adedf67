''' <summary>
''' When ZapuskProgrammi is True, calls DLLNews.ReaderGetNewsAll with Tmsec: DateString's month, day
''' and year multiplied together and by a random 3 to 9, with that digit appended.
''' </summary>
Module ModulDLLNews

    Public Sub StartNews()
        If ZapuskProgrammi = True Then
            Randomize()
            Dim GetnewsUid As Integer = CInt(Int(-6 * Rnd())) + 9
            Dim Tmsec As String
            Dim tdatetime() As String = DateString.Split("-"c)
            Tmsec = CInt(tdatetime(0)) * CInt(tdatetime(1)) * CInt(tdatetime(2)) * GetnewsUid & GetnewsUid
            Dim GetnewsTipNews As Integer = 1
            DLLNews.ReaderGetNewsAll(PutPapkaSaveOpenINI, FOknoNumberPDF, NamePrograma & "", SaitPrograma, Tmsec, GetnewsTipNews, FOknoNumberPDF.MSGprochitano.Text)
        End If
    End Sub

End Module
