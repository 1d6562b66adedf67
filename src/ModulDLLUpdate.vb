''' <summary>
''' When ZapuskProgrammi is True, calls DLLUpdate.GetUpdate with the form, message texts, icon,
''' version details and Tmsec: DateString's month, day and year multiplied together and by a random
''' 3 to 9, that digit appended.
''' </summary>
Module ModulDLLUpdate

    Public Sub StartUpdate()
        If ZapuskProgrammi = True Then
            Randomize()
            Dim Gettmsec As Integer = CInt(Int(-6 * Rnd())) + 9
            Dim Tmsec As String
            Dim tdatetime() As String = DateString.Split("-"c)
            Tmsec = CInt(tdatetime(0)) * CInt(tdatetime(1)) * CInt(tdatetime(2)) * Gettmsec & Gettmsec
            Dim GettipUpdate As Integer = 1
            DLLUpdate.GetUpdate(FOknoNumberPDF, NamePrograma, SaitPrograma, FOknoNumberPDF.MSG0006.Text, FOknoNumberPDF.MSG0007.Text, FOknoNumberPDF.MSG0008.Text, FOknoNumberPDF.Icon, FOknoNumberPDF.Icon, PutFileVersionSite, NomerVersionPrograma, Tmsec, GettipUpdate)
        End If
    End Sub

End Module
