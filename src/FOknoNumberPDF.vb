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
    Sub SubStartForMnumberPDF()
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
    Private fromIndex As Integer = -1 'от какой строки перемещение
    Private dragIndex As Integer = -1 'номер линии для перемещения
    Private UserFormInitialize As Boolean = False 'проинициализировалась ли форма
#End Region

#Region "Меняем вид окна при клике на кнопки"

    Private Sub Button_Layer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Layer.Click
        On Error Resume Next 'обработка ошибок
        With Me
            .Option_SaveZamenitFile.Enabled = True
            .Option_SaveSubFolderNameFile.Enabled = False
            .PictureParent.Height = FOknoParentLayer.Height ' изменяю высоту панели
            FOknoParentLayer.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
        End With
    End Sub

    Private Sub Button_Scale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Scale.Click
        On Error Resume Next 'обработка ошибок
        With Me
            .Option_SaveZamenitFile.Enabled = True
            .Option_SaveSubFolderNameFile.Enabled = False
            .PictureParent.Height = FOknoParentScale.Height ' изменяю высоту панели
            FOknoParentScale.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
        End With
    End Sub

    Private Sub Button_Option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Option.Click
        On Error Resume Next 'обработка ошибок
        With Me
            .Option_SaveZamenitFile.Enabled = True
            .Option_SaveSubFolderNameFile.Enabled = False
            .PictureParent.Height = FOknoParentNastroika.Height ' изменяю высоту панели
            FOknoParentNastroika.SubStartForm() 'запускаю вывод дочерней формы на нужный Panel
        End With
    End Sub

    Private Sub Option_SaveVozle_CheckedChanged(sender As Object, e As EventArgs) Handles Option_SaveFolder.CheckedChanged, Option_SaveSubFolder.CheckedChanged, Option_SaveVozle.CheckedChanged
        On Error Resume Next 'обработка ошибок
        SubSaveKuda()
    End Sub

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
        If System.IO.Directory.Exists(PutDoFoldere) Then
            PutDoFoldere = PutDoFoldere
        Else
            PutDoFoldere = "" 'обнуляю переменную
        End If


        PutDoFoldere = ClassFolderSelectDialog.Show(Me.Handle, PutDoFoldere, "Выберете место сохранения").FileName

        If Not PutDoFoldere = "" Then
            Me.Text_FolderSaveKuda.Text = PutDoFoldere
        End If
    End Sub


#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        UserFormInitialize = True
    End Sub


End Class
