' Main window of the PDF tool, holding the file table, the tool buttons and the profile menu.
' Adding, dropping, deleting or moving rows in Tablica always ends by renumbering the StolbecNomer
' column and refreshing the ThumboPDF preview. Each tool button picks one of nine child panel
' forms, sets PictureParent to that panel's height, hides the other panels and calls the chosen
' panel's SubStartForm. Tool buttons also enable or disable the save options. ImiaProfil names the
' profile whose settings are on screen; that profile is saved before another is loaded and again
' on exit.
Imports System.Windows.Forms

Imports NumberPDF.FOknoNumberPDFModul
Imports NumberPDF.FOknoParentNumberModulStart
Imports System.Drawing
Imports kdmnews
Imports kdmupdate

Public Class FOknoNumberPDF
    Inherits System.Windows.Forms.Form

#Region " Rabota s oknom "

    ' Funkcia sozdania progesa v panele zagolovka
    Sub SubStartFormNumberPDF()
        ' SubStartForma runs only when ProverkaStartForma is true; the PDF button image and the
        ' hidden PicVibranaya are set either way.
        If ProverkaStartForma Then
            SubStartForma()
        End If
        Me.BtnOpenFail.Image = My.Resources.PDF
        PicVibranaya.Visible = False
    End Sub

#End Region


    'обновление списка файлов с перетаскиванием строки таблицы на новое место 

    ' строки таблицы с какой перетаскиваем на новое место 

    ' номер строки за курсором мыши - на какую перемещаем строку таблицы

    ' прямоугольник строки за курсором мыши даже если за пределами строк
    Dim dragRect As Rectangle

    'Requis par le Concepteur Windows Form


#Region "Переменные"
    Private colX As New List(Of Integer)
    Private PerenosimStroku As Boolean = False 'разрешение на перенос строки
    ''' <summary>
    ''' -1 is the value before any drag has picked a row.
    ''' </summary>
    Private fromIndex As Integer = -1 'от какой строки перемещение
    Private dragIndex As Integer = -1 'номер линии для перемещения
    ''' <summary>
    ''' Set to True only at the end of New, after InitializeComponent, so events raised while the
    ''' controls are being built still see False.
    ''' </summary>
    Private UserFormInitialize As Boolean = False 'проинициализировалась ли форма
#End Region

#Region "Меняем вид окна при клике на кнопки"

    ''' <summary>
    ''' Layer, Scale and Settings panels allow replacing the file and disallow the
    ''' subfolder-per-file option. The height is set before the other panels are hidden and the
    ''' chosen one is started. With On Error Resume Next, a failing step is skipped and the next one
    ''' still runs.
    ''' </summary>
    Private Sub Button_Layer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Layer.Click
        On Error Resume Next 'обработка ошибок
        With Me
            .Option_SaveZamenitFile.Enabled = True
            .Option_SaveSubFolderNameFile.Enabled = False
            .PictureParent.Height = FOknoParentLayer.Height ' изменяю высоту панели
            SubSkritPaneli(FOknoParentLayer)
            FOknoParentLayer.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
        End With
    End Sub

    ''' <summary>
    ''' Same sequence as the Layer button, aimed at FOknoParentScale.
    ''' </summary>
    Private Sub Button_Scale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Scale.Click
        On Error Resume Next 'обработка ошибок
        With Me
            .Option_SaveZamenitFile.Enabled = True
            .Option_SaveSubFolderNameFile.Enabled = False
            .PictureParent.Height = FOknoParentScale.Height ' изменяю высоту панели
            SubSkritPaneli(FOknoParentScale)
            FOknoParentScale.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
        End With
    End Sub

    ''' <summary>
    ''' Same sequence as the Layer button, aimed at FOknoParentNastroika.
    ''' </summary>
    Private Sub Button_Option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Option.Click
        On Error Resume Next 'обработка ошибок
        With Me
            .Option_SaveZamenitFile.Enabled = True
            .Option_SaveSubFolderNameFile.Enabled = False
            .PictureParent.Height = FOknoParentNastroika.Height ' изменяю высоту панели
            SubSkritPaneli(FOknoParentNastroika)
            FOknoParentNastroika.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
        End With
    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so it fires for the button being unchecked as
    ''' well as the one being checked. SubSaveKuda rebuilds the whole state each time, so repeated
    ''' calls end the same way.
    ''' </summary>
    Private Sub Option_SaveVozle_CheckedChanged(sender As Object, e As EventArgs) Handles Option_SaveFolder.CheckedChanged, Option_SaveSubFolder.CheckedChanged, Option_SaveVozle.CheckedChanged
        On Error Resume Next 'обработка ошибок
        SubSaveKuda()
    End Sub

    ''' <summary>
    ''' Everything is disabled first and then only the matching inputs are enabled. With SaveFolder
    ''' checked, the folder text and the browse button are enabled and the subfolder text is
    ''' disabled. With SaveVozle checked, all three stay disabled.
    ''' </summary>
    Public Sub SubSaveKuda()
        On Error Resume Next 'обработка ошибок
        Me.Text_FolderSaveKuda.Enabled = False
        Me.Button_ViborSaveKuda.Enabled = False
        Me.Text_SubFolderSaveKuda.Enabled = False
        If Option_SaveFolder.Checked Then
            Me.Text_FolderSaveKuda.Enabled = True
            Me.Button_ViborSaveKuda.Enabled = True
        End If
        If Option_SaveSubFolder.Checked Then
            Me.Text_SubFolderSaveKuda.Enabled = True
        End If
    End Sub

    Private Sub Button_ViborSaveKuda_Click(sender As Object, e As EventArgs) Handles Button_ViborSaveKuda.Click
        On Error Resume Next 'обработка ошибок
        Dim PutDoFoldere As String = Me.Text_FolderSaveKuda.Text 'текущий путь
        ' A path that does not exist on disk is not handed to the dialog as the starting folder.
        If Not System.IO.Directory.Exists(PutDoFoldere) Then
            PutDoFoldere = "" 'обнуляю переменную
        End If


        PutDoFoldere = ClassFolderSelectDialog.Show(Me.Handle, PutDoFoldere, "Выберете место сохранения").FileName

        ' The text box is overwritten only when the dialog returns a non-empty path; otherwise the
        ' previous text stays.
        If Not PutDoFoldere = "" Then
            Me.Text_FolderSaveKuda.Text = PutDoFoldere
        End If
    End Sub


    ''' <summary>
    ''' Okno defaults to FOknoParentNumber, which is what Button_Number gets. Okno is typed Object,
    ''' so Height and SubStartForm are late-bound.
    ''' </summary>
    Private Sub Button_Tool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Number.Click, Button_Rotate.Click, Button_Merge.Click, Button_Split.Click, Button_Delete.Click, Button_Export.Click
        On Error Resume Next 'обработка ошибок
        Dim Okno As Object = FOknoParentNumber
        If sender Is Button_Rotate Then Okno = FOknoParentRotate
        If sender Is Button_Merge Then Okno = FOknoParentMerge
        If sender Is Button_Split Then Okno = FOknoParentSplit
        If sender Is Button_Delete Then Okno = FOknoParentDelete
        If sender Is Button_Export Then Okno = FOknoParentExport
        ' zamenit' fail nel'zia dlia novih failov; podpapka s imenem faila - tol'ko dlia failov iz odnogo
        Me.Option_SaveZamenitFile.Enabled = Not (sender Is Button_Merge Or sender Is Button_Split Or sender Is Button_Export)
        Me.Option_SaveSubFolderNameFile.Enabled = (sender Is Button_Split Or sender Is Button_Export)
        Me.PictureParent.Height = Okno.Height ' изменяю высоту панели
        SubSkritPaneli(Okno)
        Okno.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
    End Sub

    ' Vperedi tol'ko panel' nazhatoi knopki: ostal'nie paneli skrivaiu
    Private Sub SubSkritPaneli(ByVal Okno As Object)
        ' All nine panel forms except Okno are hidden. Okno itself is not shown here; the callers
        ' start it right after with SubStartForm.
        For Each Panel As Form In {FOknoParentNumber, FOknoParentRotate, FOknoParentMerge, FOknoParentSplit, FOknoParentDelete, FOknoParentExport, FOknoParentLayer, FOknoParentScale, FOknoParentNastroika}
            If Panel IsNot Okno Then Panel.Hide()
        Next
    End Sub

#End Region

#Region "Spisok failov"

    Private Sub Button_VibratFaili_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_VibratFaili.Click, MnuAddFile.Click
        On Error Resume Next
        SubTablDobavitFaili()
    End Sub

    Private Sub Button_DobavitPapku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DobavitPapku.Click, MnuAddFolder.Click
        On Error Resume Next
        SubPoluchitVseFailiVPapke()
    End Sub

    Private Sub Tablica_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Tablica.DragEnter
        ' Only file-drop data gets the Copy effect; for any other data the effect stays at its
        ' default, so the drop is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub Tablica_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Tablica.DragDrop
        On Error Resume Next
        SubTablDobavitFileDrop(e.Data.GetData(DataFormats.FileDrop))
    End Sub

    ''' <summary>
    ''' All row buttons and menu items share this handler. Whatever the action, the number column is
    ''' renumbered and the thumbnail refreshed afterwards, so numbering follows the new row order
    ''' after a delete, move or clear.
    ''' </summary>
    Private Sub Button_Stroka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DeleteStroka.Click, MnuDelete.Click, Button_DeleteAll.Click, MnuDeleteAll.Click, Button_UpStroka.Click, Button_DownStroka.Click, Button_FUpStroka.Click, Button_FDownStroka.Click
        On Error Resume Next
        If sender Is Button_DeleteStroka Or sender Is MnuDelete Then SubDeleteRows(Tablica)
        If sender Is Button_DeleteAll Or sender Is MnuDeleteAll Then Tablica.Rows.Clear()
        If sender Is Button_UpStroka Then SubUpRows(Tablica)
        If sender Is Button_DownStroka Then SubDownRows(Tablica)
        If sender Is Button_FUpStroka Then SubFullUpRows(Tablica)
        If sender Is Button_FDownStroka Then SubFullDownRows(Tablica)
        SubPereNumerovatStolbec(Tablica, StolbecNomer)
        SubShowThumbo()
    End Sub

    Private Sub Tablica_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tablica.SelectionChanged
        On Error Resume Next
        Dim PutFile As String = ""
        ' The path is read from the StolbecFullPut column of the current row and stays empty when
        ' no cell is current. The preview is rebuilt only when that path differs from the file
        ' already shown, so moving between cells of one row does not reload it.
        If Tablica.CurrentCell IsNot Nothing Then PutFile = Tablica.Item(StolbecFullPut, Tablica.CurrentCell.RowIndex).Value
        If PutFile <> ThumboPDF.FileName Then SubShowThumbo()
    End Sub

    ' Otkrit' aktivnii fail v okne prosmotra s pervoi stranici
    Private Sub ThumboPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThumboPDF.Click
        On Error Resume Next
        FOknoViewer.SubStart("1", True)
    End Sub

#End Region

#Region "Profili, vihod, o programme"

    Private ImiaProfil As String = "" 'profil', nastroiki kotorogo seichas v oknah

    Private Sub MnuProfilAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuProfilAdd.Click
        On Error Resume Next
        SubAddProfil()
    End Sub

    Private Sub MnuProfilDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuProfilDelete.Click
        On Error Resume Next
        SubDeleteProfil()
    End Sub

    Private Sub MnuProfilCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuProfilCombo.SelectedIndexChanged
        On Error Resume Next
        ' A negative index (no selection) exits without touching ImiaProfil.
        If MnuProfilCombo.SelectedIndex < 0 Then Exit Sub
        ' The previous profile is saved under its old name before the new one is loaded. While
        ' MoznoIzmenitProfil is False, only ImiaProfil is updated, with no save or load.
        If MoznoIzmenitProfil Then
            SubSaveProfil(ImiaProfil)
            SubGetProfil(CStr(MnuProfilCombo.SelectedItem), True)
        End If
        ImiaProfil = CStr(MnuProfilCombo.SelectedItem)
    End Sub

    ' Klik po spisku profilei: nastroiki okon sohraniaiutsia v tekushii profil'
    Private Sub MnuProfilCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuProfilCombo.Click
        On Error Resume Next
        ' ImiaProfil still names the profile on screen at this point, so current settings go to it
        ' before any new selection.
        SubSaveProfil(ImiaProfil)
    End Sub

    Private Sub MnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExit.Click
        On Error Resume Next
        ' Profile, profile name and window position are all saved before closing. ExitProgram is
        ' set before Close, so it is already True while the form closes.
        SubSaveProfil(ImiaProfil)
        SubSohranitINIProfilName()
        SubSohranitNastroikiOknoXYForm()
        ExitProgram = True
        Me.Close()
    End Sub

    Private Sub MnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAbout.Click
        On Error Resume Next
        FOknoOProgramme.Show(Me)
    End Sub

    Private Sub FOknoNumberPDF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Save-destination controls and the preview are set up once the form loads.
        SubSaveKuda()
        SubShowThumbo()
    End Sub

#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Marks the form as initialized only after all designer controls exist.
        UserFormInitialize = True
    End Sub


End Class
