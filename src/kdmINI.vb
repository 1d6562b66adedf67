' Unicode INI files (as UnicodeSozdatFile makes them), read and written with Windows INI semantics.
Module kdmINI

    Public Const FileINI As String = "NumberPDF.ini"
    Public Const NameSekciiNastroiki As String = "FormSetting"

    Private Function ReadLinesINI(ByVal File As String) As List(Of String)
        ' A missing file reads as no lines, so lookups return their defaults and the first write
        ' creates the file.
        If IO.File.Exists(File) Then Return New List(Of String)(IO.File.ReadAllLines(File))
        Return New List(Of String)
    End Function

    ' Nomer stroki sekcii ili -1
    Private Function FindSectionINI(ByVal Lines As List(Of String), ByVal Section As String) As Integer
        For i As Integer = 0 To Lines.Count - 1
            ' Headers match after trimming and without regard to case, so "  [formsetting]" finds
            ' FormSetting; the first matching header wins.
            If String.Equals(Lines(i).Trim(), "[" & Section & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Nomer stroki kluicha v sekcii ili -1; KonecSekcii - stroka posle sekcii
    Private Function FindKeyINI(ByVal Lines As List(Of String), ByVal Start As Integer, ByVal Key As String, ByRef KonecSekcii As Integer) As Integer
        ' KonecSekcii starts just below the header, so a key added to an empty section lands
        ' directly under it.
        KonecSekcii = Start + 1
        For i As Integer = Start + 1 To Lines.Count - 1
            Dim Stroka As String = Lines(i).Trim()
            If Stroka.StartsWith("[") Then Exit For
            ' KonecSekcii follows the last non-blank line, so new keys go above the blank lines
            ' that separate sections. For [A], x=1, blank, [B] it ends at 2, and a new key is
            ' inserted before the blank line.
            If Stroka <> "" Then KonecSekcii = i + 1
            Dim Ravno As Integer = Stroka.IndexOf("="c)
            ' Ravno > 0 skips lines with no '=' or starting with one. The name left of the first
            ' '=' is compared trimmed and case-insensitively, and the first match is returned.
            If Ravno > 0 AndAlso String.Equals(Stroka.Substring(0, Ravno).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Public Function UniGetINI(ByVal File As String, ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Lines As List(Of String) = ReadLinesINI(File)
        Dim Sekcia As Integer = FindSectionINI(Lines, Section)
        If Sekcia < 0 Then Return DefaultValue
        Dim KonecSekcii As Integer
        Dim Stroka As Integer = FindKeyINI(Lines, Sekcia, Key, KonecSekcii)
        If Stroka < 0 Then Return DefaultValue
        ' The value is everything after the first '=', trimmed: "a = b=c" yields "b=c".
        Return Lines(Stroka).Substring(Lines(Stroka).IndexOf("="c) + 1).Trim()
    End Function

    Public Sub UniWriteINI(ByVal File As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines As List(Of String) = ReadLinesINI(File)
        Dim Sekcia As Integer = FindSectionINI(Lines, Section)
        If Sekcia < 0 Then
            ' A missing section is appended at the end of the file.
            Lines.Add("[" & Section & "]")
            Sekcia = Lines.Count - 1
        End If
        Dim KonecSekcii As Integer
        Dim Stroka As Integer = FindKeyINI(Lines, Sekcia, Key, KonecSekcii)
        If Stroka >= 0 Then
            ' The matched line is rewritten whole as Key=Value, so its old spacing and key case
            ' give way to those passed in.
            Lines(Stroka) = Key & "=" & Value
        Else
            Lines.Insert(KonecSekcii, Key & "=" & Value)
        End If
        ' Every write rewrites the whole file in UTF-16 (Encoding.Unicode).
        IO.File.WriteAllLines(File, Lines, System.Text.Encoding.Unicode)
    End Sub

    Public Sub SubDeleteSectionINI(ByVal File As String, ByVal Section As String)
        Dim Lines As List(Of String) = ReadLinesINI(File)
        Dim Sekcia As Integer = FindSectionINI(Lines, Section)
        If Sekcia < 0 Then Exit Sub
        Dim KonecSekcii As Integer = Sekcia + 1
        ' Everything up to the next header is removed, blank lines included.
        While KonecSekcii < Lines.Count AndAlso Not Lines(KonecSekcii).Trim().StartsWith("[")
            KonecSekcii += 1
        End While
        ' The header line is removed along with its keys.
        Lines.RemoveRange(Sekcia, KonecSekcii - Sekcia)
        IO.File.WriteAllLines(File, Lines, System.Text.Encoding.Unicode)
    End Sub

End Module
