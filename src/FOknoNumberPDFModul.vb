Option Compare Text

Module FOknoNumberPDFModul

    ' Nomera stolbcov tablici failov
    Public StolbecNomer As Integer = 0
    ''' <summary>
    ''' Columns 0 and 4 are filled with empty strings when a row is added; SubVstavitStrokiVTablicu
    ''' passes its values in exactly this column order, so renumbering here must be matched there.
    ''' </summary>
    Public StolbecName As Integer = 1
    Public StolbecPageCount As Integer = 2
    Public StolbecFullPut As Integer = 3
    Public StolbecTablFileDA As Integer = 4

    ' Kuda sohraniat': 1 riadom, 2 papka, 3 podpapka, 4 zamenit' fail, 5 podpapka s imenem faila
    Public Structure StructSaveAs
        ''' <summary>
        ''' Set by SubGetParamSaveAs; SubExport changes the target folder for 2, 3 and 5 and keeps
        ''' the source file's folder for 1 and 4.
        ''' </summary>
        Dim SaveKuda As Integer
        Dim FolderSaveKuda As String
        Dim SubFolderSaveKuda As String
    End Structure
    ''' <summary>
    ''' Refreshed by SubGetParamSaveAs at the start of an export or layer run and read for each file
    ''' afterwards, so option changes made during a run take effect only on the next run.
    ''' </summary>
    Public ParamSaveAs As StructSaveAs

    ' Diapazoni stranic iz stroki vida "1,3,5-7"
    Private TolkoStranici As New List(Of Integer())

    ''' <summary>
    ''' Reads the page count by loading the file through PDFLib with the program-wide Password and
    ''' then releasing it. A load result of 0 means failure, so an error box names the path and no
    ''' row is added.
    ''' </summary>
    Public Sub SubVstavitStrokiVTablicu(ByVal NameFile As String, ByVal FullPut As String)
        On Error Resume Next
        Dim ReadFile As Integer = 0
        ReadFile = PDFLib.LoadFromFile(FullPut, Password)
        If ReadFile = 0 Then
            MsgBox(FOknoNumberPDF.MSG0015.Text & vbNewLine & FullPut, MsgBoxStyle.Critical, NamePrograma)
            Exit Sub
        End If
        Dim CountPage As Integer = PDFLib.PageCount()
        PDFLib.RemoveDocument(ReadFile)
        ' The page count is stored as text, and the number preview reads it back from this column
        ' as a string.
        FOknoNumberPDF.Tablica.Rows.Add("", NameFile, CStr(CountPage), FullPut, "")
    End Sub

    ' Udalit' stroki s povtornim imenem faila
    Public Sub SubPoiskDublikatovTablica()
        On Error Resume Next
        With FOknoNumberPDF.Tablica
            ' Walks backwards from the last row so RemoveAt never shifts rows still to be visited.
            ' Each row is compared with every row above it, so the first of a set of duplicates
            ' survives. With Option Compare Text the match ignores case: rows a.pdf, B.pdf, A.pdf
            ' lose the third. Only the name column is compared, so same-named files from different
            ' folders count as duplicates.
            For i As Integer = .Rows.Count - 1 To 1 Step -1
                For j As Integer = 0 To i - 1
                    If CStr(.Item(StolbecName, i).Value) = CStr(.Item(StolbecName, j).Value) Then
                        .Rows.RemoveAt(i)
                        Exit For
                    End If
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Refresh repaints the label at once, because the jobs run their loops on the UI thread.
    ''' </summary>
    Public Sub AddProgressText(ByVal Text As String)
        On Error Resume Next
        FOknoNumberPDF.Label1.Text = Text
        FOknoNumberPDF.Label1.Refresh()
    End Sub

    ''' <summary>
    ''' DoEvents lets pending clicks run, including the Stop buttons that set Prervat, so loops that
    ''' call this once per file or page can be interrupted. The flag is read after the messages are
    ''' pumped.
    ''' </summary>
    Public Function PrervatProverka() As Boolean
        Application.DoEvents()
        Return Prervat
    End Function

    ''' <summary>
    ''' Starts from 1 and lets each later checked option overwrite it. Options 4 and 5 count only
    ''' while their control is also enabled, so a checked but disabled replace-file option falls
    ''' back to the earlier result.
    ''' </summary>
    Public Sub SubGetParamSaveAs()
        On Error Resume Next
        With FOknoNumberPDF
            ParamSaveAs.SaveKuda = 1
            If .Option_SaveFolder.Checked Then ParamSaveAs.SaveKuda = 2
            If .Option_SaveSubFolder.Checked Then ParamSaveAs.SaveKuda = 3
            If .Option_SaveZamenitFile.Checked And .Option_SaveZamenitFile.Enabled Then ParamSaveAs.SaveKuda = 4
            If .Option_SaveSubFolderNameFile.Checked And .Option_SaveSubFolderNameFile.Enabled Then ParamSaveAs.SaveKuda = 5
            ParamSaveAs.FolderSaveKuda = .Text_FolderSaveKuda.Text
            ParamSaveAs.SubFolderSaveKuda = .Text_SubFolderSaveKuda.Text
        End With
    End Sub

    ' Pervoe svobodnoe imia: Put', Put'(1), Put'(2)...
    Public Function ProverkaEstFileToNomer(ByVal FullPut As String, ByVal PutBezRasshirenia As String) As String
        ' Returns FullPut untouched if no such file exists. Otherwise it appends (N) to
        ' PutBezRasshirenia before FullPut's extension, taking the smallest free N from 1.
        ' Example: a_3.png and a_3(1).png exist, so a_3(2).png is returned.
        If Not UnicodeNaitiFail(FullPut) Then Return FullPut
        Dim Rasshirenie As String = System.IO.Path.GetExtension(FullPut)
        Dim N As Integer = 1
        Do While UnicodeNaitiFail(PutBezRasshirenia & "(" & N & ")" & Rasshirenie)
            N += 1
        Loop
        Return PutBezRasshirenia & "(" & N & ")" & Rasshirenie
    End Function

    ''' <summary>
    ''' Replaces the stored ranges on each call. Every comma part becomes a pair of its first and
    ''' last hyphen piece, so 1,3,5-7 gives {1,1},{3,3},{5,7}, and a reversed 7-5 collapses to
    ''' {7,7}. Val turns non-numeric or empty pieces into 0, so an empty string yields {0,0}, which
    ''' matches no page.
    ''' </summary>
    Public Sub SubPolusitStrokuNomerovTolkoStranici(ByVal Stroka As String)
        On Error Resume Next
        TolkoStranici.Clear()
        For Each Chast As String In Split(Stroka, ",")
            Dim Kraia() As String = Split(Chast, "-")
            Dim Ot As Integer = Val(Kraia(0))
            Dim Po As Integer = Val(Kraia(UBound(Kraia)))
            If Po < Ot Then Po = Ot
            TolkoStranici.Add({Ot, Po})
        Next
    End Sub

    Public Function FunctionGetTolkoStranici(ByVal Nomer As Integer) As Boolean
        ' True when the page falls inside any stored pair. Pages below 1 never match, and with no
        ' pairs stored nothing matches.
        Return TolkoStranici.Any(Function(D) Nomer >= 1 And Nomer >= D(0) And Nomer <= D(1))
    End Function

    ' Cifri, "-", "," i Backspace
    Public Function ProverkaTolkoCifraTireMnogoZapitai(ByVal Text As String, ByVal KeyAscii As Integer) As Integer
        ' Accepts codes 48-57 (digits), 8 (Backspace), 44 (comma) and 45 (hyphen). Any other key
        ' returns 0, which the KeyPress handlers turn into a suppressed key.
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Or KeyAscii = 44 Or KeyAscii = 45 Then Return KeyAscii
        Return 0
    End Function

    ' Cifri, odin razdelitel' drobnoi chasti i Backspace
    Public Function ProverkaTolkoCifraOdinZapitai(ByVal Text As String, ByVal KeyAscii As Integer) As Integer
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Then Return KeyAscii
        ' A comma or dot passes only while the text has neither yet, so 1,5 blocks a second
        ' separator. The whole text is checked, not the caret position.
        If (KeyAscii = 44 Or KeyAscii = 46) And InStr(Text, ",") = 0 And InStr(Text, ".") = 0 Then Return KeyAscii
        Return 0
    End Function

    Public Function CDbl_Text(ByVal Text As String) As Double
        On Error Resume Next
        ' This 0 remains the result when parsing fails, because the error skips the assignment
        ' below.
        CDbl_Text = 0
        ' Commas become dots and parsing is culture-invariant, so 2,5 and 2.5 both give 2.5.
        ' 1.234,5 becomes 1.234.5, fails, and returns 0.
        CDbl_Text = Double.Parse(Replace(Text, ",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function ArabToRoman(ByVal Text As String) As String
        On Error Resume Next
        Dim Chislo As Integer = 0
        ' If Text is not an integer, the conversion fails and is skipped, leaving 0 and an empty
        ' result. Zero and negative numbers also give an empty string.
        Chislo = CInt(Text)
        Dim Znachenie() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
        Dim Bukvi() As String = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
        ArabToRoman = ""
        ' Greedy: the largest value that still fits is taken repeatedly. 1994 gives M (994 left),
        ' CM (94), XC (4), then IV, so MCMXCIV.
        For i As Integer = 0 To 12
            Do While Chislo >= Znachenie(i)
                ArabToRoman &= Bukvi(i)
                Chislo -= Znachenie(i)
            Loop
        Next
    End Function

    ' 1 -> A ... 26 -> Z, 27 -> AA, 28 -> BB
    Public Function FunctionZamenaCifraText(ByVal Text As String) As String
        On Error Resume Next
        Dim Chislo As Integer = 0
        Chislo = CInt(Text)
        FunctionZamenaCifraText = ""
        ' The letter is 65 + (n-1) mod 26, and it repeats (n-1) \ 26 + 1 times: 28 gives B twice,
        ' and 53 gives AAA. Zero, negative numbers and non-numbers give an empty string.
        If Chislo > 0 Then FunctionZamenaCifraText = New String(ChrW(65 + (Chislo - 1) Mod 26), (Chislo - 1) \ 26 + 1)
    End Function

    Public Sub SubZapolnitComboShrift()
        On Error Resume Next
        With FOknoParentNumber.Combo_Shrift
            .Items.Clear()
            For Each Semia As FontFamily In New System.Drawing.Text.InstalledFontCollection().Families
                .Items.Add(Semia.Name)
            Next
            ' IndexOf returns -1 when DejaVu Sans is not installed, and Math.Max turns that into
            ' the first font in the list.
            .SelectedIndex = Math.Max(0, .Items.IndexOf("DejaVu Sans"))
        End With
    End Sub

    Public Sub SubIzmenitKartinka()
        On Error Resume Next
        ' Redraws the number preview with the current settings.
        FOknoParentNumberModul.SubIzmenitKartinkaPoleText()
    End Sub

    ' Okno gotovitsia odin raz, pri zapuske programmi
    Public Function ProverkaStartForma() As Boolean
        Return Not ZapuskProgrammi
    End Function

    ' Progress v paneli zagolovka (sprava v stroke menu)
    Public Sub SubStartForma()
        On Error Resume Next
        With FOknoNumberPDF
            .ProgressBar.Visible = False
            ' BringToFront raises the bar above its sibling controls, so it is not covered when a
            ' job later makes it visible.
            .ProgressBar.BringToFront()
        End With
    End Sub

End Module

''' <summary>
''' Wraps FolderBrowserDialog. FileName stays empty when the user cancels, and callers treat an
''' empty FileName as cancel.
''' </summary>
Public Class ClassFolderSelectDialog
    Public FileName As String = ""

    Public Shared Function Show(ByVal Owner As Object, ByVal StartPath As String, ByVal Title As String) As ClassFolderSelectDialog
        Dim Vibor As New ClassFolderSelectDialog
        ' Using disposes the dialog once the chosen path has been copied out.
        Using Dialog As New FolderBrowserDialog
            Dialog.SelectedPath = StartPath
            Dialog.Description = Title
            If Dialog.ShowDialog() = DialogResult.OK Then Vibor.FileName = Dialog.SelectedPath
        End Using
        Return Vibor
    End Function
End Class
