' Wraps file and folder operations from System.IO and My.Computer.FileSystem so that callers never
' see exceptions. Each helper runs under On Error Resume Next. The Boolean helpers that perform an
' action report success by checking that Err.Number is still 0 after the single call. The
' existence checks return what the library reports, and the Sub helpers give no outcome at all.
Option Explicit On
Option Strict On
Module ModulAPIUnicode
    Public Function UnicodeNaitiFail(ByVal strFileName As String) As Boolean
        On Error Resume Next
        If IO.File.Exists(strFileName) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub UnicodeSozdatFile(ByVal PutFail As String)
        On Error Resume Next
        ' Creates the file, or truncates an existing one, writing no text.
        IO.File.WriteAllText(PutFail, String.Empty, System.Text.Encoding.Unicode)
    End Sub
    Public Function UnicodeDeleteFile(ByVal PutFail As String) As Boolean
        On Error Resume Next
        IO.File.Delete(PutFail)
        ' File.Delete raises no error for a file that does not exist, so a missing file still
        ' yields True.
        Return Err.Number = 0
    End Function
    Public Function UnicodeCopyFile(ByVal PutFailOriginal As String, ByVal PutFailNew As String) As Boolean
        On Error Resume Next
        ' Overwrite is True, so an existing destination file is replaced rather than causing
        ' False.
        IO.File.Copy(PutFailOriginal, PutFailNew, True)
        Return Err.Number = 0
    End Function
    Public Function UnicodeMoveFile(ByVal PutFailOriginal As String, ByVal PutFailNew As String) As Boolean
        On Error Resume Next
        ' Move does not overwrite, so an existing destination raises an error and the result is
        ' False.
        IO.File.Move(PutFailOriginal, PutFailNew)
        Return Err.Number = 0
    End Function
    Public Function UnicodeNaitiPapku(ByVal strPathName As String) As Boolean
        On Error Resume Next
        If IO.Directory.Exists(strPathName) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UnicodeSozdatFolder(ByVal PutFolder As String) As Boolean
        On Error Resume Next
        ' Also creates any missing parent folders, and does nothing if the folder already exists.
        IO.Directory.CreateDirectory(PutFolder)
        Return True
    End Function
    Public Function UnicodeDeleteFolder(ByVal PutFolder As String) As Boolean
        On Error Resume Next
        ' A missing folder returns False before any delete is attempted; otherwise the recursive
        ' flag removes all of its contents too.
        If UnicodeNaitiPapku(PutFolder) Then
            IO.Directory.Delete(PutFolder, True)
            Return Err.Number = 0
        Else
            Return False
        End If
    End Function
    Public Function UnicodeCopyFolder(ByVal PutFailOriginal As String, ByVal PutFailNew As String) As Boolean
        On Error Resume Next
        ' Merges into the destination without overwriting, so a file that already exists there
        ' makes this return False.
        My.Computer.FileSystem.CopyDirectory(PutFailOriginal, PutFailNew)
        Return Err.Number = 0
    End Function
    Public Function UnicodeCountFileAllFolder(ByVal strPathName As String, ByVal type As String) As Integer
        On Error Resume Next
        If IO.Directory.Exists(strPathName) Then
            ' type is a search pattern such as "*.txt", and matches in all subfolders are counted;
            ' a missing folder gives 0.
            Return (IO.Directory.GetFiles(strPathName, type, IO.SearchOption.AllDirectories).Length)
        Else
            Return 0
        End If
    End Function
    Public Function UnicodeAddStringToFileUTF8(ByVal PutFail As String, ByVal NewString As String) As Boolean
        On Error Resume Next
        ' AppendText creates the file if needed and writes UTF-8. The Using block disposes the
        ' writer, flushing it before Err is checked.
        Using file As System.IO.StreamWriter = IO.File.AppendText(PutFail)
            file.WriteLine(NewString)
        End Using
        Return Err.Number = 0
    End Function
    Public Function UnicodeSizeFile(ByVal PutFail As String) As Long
        On Error Resume Next
        Dim File As New IO.FileInfo(PutFail)
        ' Length is the file size in bytes.
        Return File.Length
    End Function
    Public Sub UnicodeOpenFileFolder(ByVal PutFail As String)
        On Error Resume Next
        If UnicodeNaitiFail(PutFail) Then
            ' The "/select," argument makes Explorer open the parent folder with this file
            ' highlighted.
            Process.Start("explorer.exe", String.Concat("/select,", PutFail))
        End If
    End Sub

End Module
