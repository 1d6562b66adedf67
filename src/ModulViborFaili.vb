''' <summary>
''' Fills the PDF grid from a multi-select file dialog, from a folder scan for "*.pdf" (optionally
''' including subfolders) or from a dropped list of paths, adding each file as a row through
''' SubVstavitStrokiVTablicu. The three public entry points then share the same tail: duplicate
''' removal when the settings check box is on, renumbering of the number column, selecting the last
''' row's name cell and refreshing the thumbnail. Multi-file loads drive the form's progress bar and
''' call Application.DoEvents for each file so the window keeps repainting. Every routine runs under
''' On Error Resume Next, so a failing step is skipped silently unless Err is checked.
''' </summary>
Module ModulViborFaili
	Public Sub SubTablDobavitFaili()

		On Error Resume Next

		Call SubOtkritOknoDialogViborFail(FOknoNumberPDF.Tablica, FilterAllFiles)

		' An empty grid here means the dialog was cancelled or added nothing, and Rows.Count - 1
		' below would then point at row -1.
		If FOknoNumberPDF.Tablica.Rows.Count = 0 Then Exit Sub

		If FOknoParentNastroika.Check_IgnorDublicatNameFile.Checked = True Then
			Call SubPoiskDublikatovTablica()
		End If

		Call SubPereNumerovatStolbec(FOknoNumberPDF.Tablica, FOknoNumberPDFModul.StolbecNomer)
		' Making the last row current puts the newest file in focus before SubShowThumbo runs.
		FOknoNumberPDF.Tablica.CurrentCell = FOknoNumberPDF.Tablica.Rows(FOknoNumberPDF.Tablica.Rows.Count - 1).Cells(StolbecName)
		Call SubShowThumbo()

	End Sub
	Public Sub SubPoluchitVseFailiVPapke()

		On Error Resume Next

		Dim PapkaVlozeniiIzmenenie As Boolean
		PapkaVlozeniiIzmenenie = FOknoNumberPDF.Check_VlozeniiPapki.Checked

		Call SubVpisatVseFailiVPapke(FOknoNumberPDF.Tablica, "*.pdf", PapkaVlozeniiIzmenenie)

		' Same guard as in the dialog path, for a cancelled or empty folder selection.
		If FOknoNumberPDF.Tablica.Rows.Count = 0 Then Exit Sub

		If FOknoParentNastroika.Check_IgnorDublicatNameFile.Checked = True Then
			Call SubPoiskDublikatovTablica()
		End If

		Call SubPereNumerovatStolbec(FOknoNumberPDF.Tablica, FOknoNumberPDFModul.StolbecNomer)
		FOknoNumberPDF.Tablica.CurrentCell = FOknoNumberPDF.Tablica.Rows(FOknoNumberPDF.Tablica.Rows.Count - 1).Cells(StolbecName)
		Call SubShowThumbo()
	End Sub
	Public Sub SubTablDobavitFileDrop(ByVal File_names() As String)

		On Error Resume Next

		Dim contCount As Integer = 1
		FOknoNumberPDF.ProgressBar.Visible = True
		FOknoNumberPDF.ProgressBar.Maximum = File_names.Length
		For Each tempname As String In File_names
			FOknoNumberPDF.ProgressBar.Value = contCount
			Call AddProgressText((contCount & "/" & FOknoNumberPDF.ProgressBar.Maximum))

			Application.DoEvents()
			Application.DoEvents()

			' Only paths whose lowercased extension is ".pdf" become rows, but every path still
			' advances the counter; dropping three files with one ".txt" shows 1/3 to 3/3 and adds
			' two rows.
			If LCase(System.IO.Path.GetExtension(tempname)) = ".pdf" Then
				Call SubVstavitStrokiVTablicu(System.IO.Path.GetFileName(tempname), tempname)
			End If
			contCount += 1
		Next
		FOknoNumberPDF.ProgressBar.Value = 0
		FOknoNumberPDF.ProgressBar.Visible = False

		If FOknoParentNastroika.Check_IgnorDublicatNameFile.Checked = True Then
			Call SubPoiskDublikatovTablica()
		End If

		Call SubPereNumerovatStolbec(FOknoNumberPDF.Tablica, FOknoNumberPDFModul.StolbecNomer)
		FOknoNumberPDF.Tablica.CurrentCell = FOknoNumberPDF.Tablica.Rows(FOknoNumberPDF.Tablica.Rows.Count - 1).Cells(StolbecName)
		Call SubShowThumbo()

	End Sub
	Public Sub SubOtkritOknoDialogViborFail(ByVal Grid As DataGridView, ByVal Filter As String)

		On Error Resume Next

		Dim openFD As New OpenFileDialog()
		With openFD
			.Filter = Filter
			.Multiselect = True
		End With
		If openFD.ShowDialog() = DialogResult.OK Then
			' A single selection is inserted directly, without showing the progress bar.
			If openFD.FileNames.Length = 1 Then
				Call SubVstavitStrokiVTablicu(System.IO.Path.GetFileName(openFD.FileNames(0)), openFD.FileNames(0))
			Else
				FOknoNumberPDF.ProgressBar.Visible = True
				FOknoNumberPDF.ProgressBar.Maximum = openFD.FileNames.Length
				For i = 0 To openFD.FileNames.Length - 1
					FOknoNumberPDF.ProgressBar.Value = i + 1
					AddProgressText((i + 1 & "/" & FOknoNumberPDF.ProgressBar.Maximum))
					Application.DoEvents()
					Application.DoEvents()
					Call SubVstavitStrokiVTablicu(System.IO.Path.GetFileName(openFD.FileNames(i)), openFD.FileNames(i))
				Next
				FOknoNumberPDF.ProgressBar.Value = 0
				FOknoNumberPDF.ProgressBar.Visible = False
			End If
		End If

	End Sub
	Public Sub SubVpisatVseFailiVPapke(ByVal Grid As DataGridView, ByVal Filter As String, ByVal VlozeniiPapki As Boolean)

		On Error Resume Next

		Dim Path As String
		Dim Faili() As String

		Path = ClassFolderSelectDialog.Show(FOknoNumberPDF.Handle, "", "").FileName

		' An empty path means the folder dialog was cancelled.
		If Path = "" Then Exit Sub
		If UnicodeNaitiPapku(Path) = False Then Exit Sub

		' Filter may hold several patterns separated by "|", and each is scanned in turn; the
		' caller here passes only "*.pdf".
		Dim Filtri() As String = Filter.Split("|"c)

		Dim Filtr As String
		For Each Filtr In Filtri
			If VlozeniiPapki = True Then
				Faili = System.IO.Directory.GetFiles(Path, Filtr, System.IO.SearchOption.AllDirectories)
			Else
				Faili = System.IO.Directory.GetFiles(Path, Filtr, System.IO.SearchOption.TopDirectoryOnly)
			End If
			' Because errors resume, Err is checked right after GetFiles; an unreadable folder
			' shows the error text and stops before any remaining patterns.
			If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical, NamePrograma) : Exit Sub
			FOknoNumberPDF.ProgressBar.Visible = True
			FOknoNumberPDF.ProgressBar.Maximum = Faili.Length
			For i = 0 To Faili.Length - 1
				FOknoNumberPDF.ProgressBar.Value = i
				AddProgressText((i + 1 & "/" & FOknoNumberPDF.ProgressBar.Maximum))
				Application.DoEvents()
				Application.DoEvents()
				Call SubVstavitStrokiVTablicu(System.IO.Path.GetFileName(Faili(i)), Faili(i))
			Next
			FOknoNumberPDF.ProgressBar.Value = 0
			FOknoNumberPDF.ProgressBar.Visible = False
		Next

	End Sub

End Module
