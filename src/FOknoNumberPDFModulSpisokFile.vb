''' <summary>
''' Wraps the standard open and save file dialogs, each filtered by FilterAllFiles. Each returns the
''' chosen path, or an empty string when the user cancels. The open dialog allows one file only, and
''' the save dialog is preset with the file name passed in.
''' </summary>
Module FOknoNumberPDFModulSpisokFile

    Public Sub SubOpenSpisok()

    End Sub
    Public Sub SubSaveSpisok()

    End Sub


    Private Function FunctionDialogOpenFail() As String
        On Error Resume Next
        Dim MFOpenFileDialog As New OpenFileDialog
        With MFOpenFileDialog
            .Filter = FilterAllFiles
            .Multiselect = False
        End With
        FunctionDialogOpenFail = ""
        If MFOpenFileDialog.ShowDialog() = DialogResult.OK Then
            FunctionDialogOpenFail = MFOpenFileDialog.FileNames(0)
        End If

    End Function

    Private Function FunctionDialogSaveFail(NameFile As String) As String
        On Error Resume Next
        Dim MFSaveFileDialog As New SaveFileDialog
        With MFSaveFileDialog
            .Filter = FilterAllFiles
            .FileName = NameFile
        End With
        FunctionDialogSaveFail = ""
        If MFSaveFileDialog.ShowDialog() = DialogResult.OK Then
            FunctionDialogSaveFail = MFSaveFileDialog.FileNames(0)
        End If
    End Function

End Module
