' Holds the numbering options for PDF pages as a child form that embeds itself in the
' PictureParent box of FOknoNumberPDF and sits at that box's top-left corner. Clicks on the
' position, alignment and number-style options, edits to the prefix and suffix fields, and colour
' picks all redraw the preview through SubIzmenitKartinka. Numeric fields pass each key through
' checking helpers that reject a character by returning 0. The start, save-as and preview buttons
' go to FOknoParentNumberModulStart and share the Prervat flag with the stop button.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FOknoParentNumber
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Stays False while InitializeComponent builds the controls and becomes True only once the
	''' constructor has finished.
	''' </summary>
	Private UserFormInitialize As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        UserFormInitialize = True
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Called from Finally so the base form is released even if disposing the component
            ' list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub FOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Load first fires on Show, after SetParent, so (0,0) is the top-left of the parent
        ' picture box.
        Location = New System.Drawing.Point(0, 0)
    End Sub

    Public Sub SubStartForm()
        On Error Resume Next
        ' SetParent has to run before Show so that the first load already happens inside the host
        ' box; errors here are skipped by On Error Resume Next.
        SetParent(Handle.ToInt32, FOknoNumberPDF.PictureParent.Handle.ToInt32)
        Show()
    End Sub

    ' Обновить картинку предпросмотра.
    Private Sub Kartinka_Izmenit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option_UgolCentrNiz.Click, Option_UgolCentrVerh.Click, Option_UgolLevCentr.Click, Option_UgolLevNiz.Click, Option_UgolLevVerh.Click, Option_UgolPravCentr.Click, Option_UgolPravNiz.Click, Option_UgolPravVerh.Click, Option_TextPositionCentr.Click, Option_TextPositionUgol.Click, Option_ViravTextAuto.Click, Option_ViravTextCentr.Click, Option_ViravTextLeft.Click, Option_ViravTextRight.CheckedChanged, Option_TipTextArabic.CheckedChanged, Option_TipTextBukva.CheckedChanged, Option_TipTextRim.CheckedChanged
        On Error Resume Next
        SubIzmenitKartinka()
    End Sub

    ' Текст ещё не изменён в KeyPress, поэтому обновляем после обработки клавиши.
    Private Sub Text_PrefixSuffix_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Text_PrefixText.KeyPress, Text_SuffixText.KeyPress
        On Error Resume Next
        BeginInvoke(New MethodInvoker(AddressOf SubIzmenitKartinka))
    End Sub

    ' Только числа (в Text_ViborPage ещё тире и запятые).
    Private Sub Cifra_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Text_StartNomer.KeyPress, Text_IntervalNomer.KeyPress, Text_ListStart.KeyPress, Text_ListEnd.KeyPress, Text_PoleLevoe.KeyPress, Text_PolePravoe.KeyPress, Text_PoleVerh.KeyPress, Text_PoleNiz.KeyPress, Text_ViborPage.KeyPress, Combo_TextRazmer.KeyPress, Combo_TextPovorot.KeyPress
        On Error Resume Next
        ' The helpers get the field's current text as well as the key code, so a key can be judged
        ' against what is already typed; they return 0 to reject it.
        Dim Znak As Short = Asc(e.KeyChar)
        If sender Is Text_ViborPage Then
            Znak = ProverkaTolkoCifraTireMnogoZapitai(sender.Text, Znak)
        Else
            Znak = ProverkaTolkoCifraOdinZapitai(sender.Text, Znak)
        End If
        e.KeyChar = Chr(Znak)
        ' Chr(0) is still written back, but Handled = True keeps the control from inserting it, so
        ' for example a letter in a numeric field is dropped.
        If Znak = 0 Then e.Handled = True
    End Sub

    ' Цвет текста, подложки или рамки.
    Private Sub Picture_Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Picture_TextColor.Click, Picture_PodlojkaColor.Click, Picture_RamkaColor.Click
        On Error Resume Next
        ' The dialog opens on the swatch's current colour, and the chosen colour is stored back in
        ' the swatch's BackColor.
        Dim Dialog As New ColorDialog With {.Color = sender.BackColor}
        ' Cancelling leaves the colour unchanged and skips both refresh steps.
        If Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        sender.BackColor = Dialog.Color
        ' The format step runs before the preview is redrawn, and this order is kept after every
        ' colour change.
        SubPoluchitFormatColorNumber()
        SubIzmenitKartinka()
    End Sub

    ' Кодировку выбирают только для невнедрённого шрифта.
    Private Sub Check_TextVnedrit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_TextVnedrit.CheckedChanged
        On Error Resume Next
        Check_CodirovkaText.Enabled = Not Check_TextVnedrit.Checked
        Combo_CodirovkaText.Enabled = Not Check_TextVnedrit.Checked
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Check_OnlyPodlojka As CheckBox
    Friend WithEvents Line_RamkaNiz As Panel
    Friend WithEvents Check_Ramka As CheckBox
    Friend WithEvents Line_RamkaVerh As Panel
    Friend WithEvents Check_Podlojka As CheckBox
    Friend WithEvents Line_RamkaPravoe As Panel
    Friend WithEvents Line_RamkaLevoe As Panel
    Friend WithEvents Label_RamkaText As Label
    Friend WithEvents Text_RamkaDlina As TextBox
    Friend WithEvents Text_RamkaVisota As TextBox
    Friend WithEvents Check_RamkaLevoe As CheckBox
    Friend WithEvents Label_Podlojka As Label
    Friend WithEvents Check_RamkaPravoe As CheckBox
    Friend WithEvents Label_RamkaVisota As Label
    Friend WithEvents Check_RamkaVerh As CheckBox
    Friend WithEvents Label_RamkaDlina As Label
    Friend WithEvents Check_RamkaNiz As CheckBox
    Friend WithEvents Check_PodlojkaPoText As CheckBox

    ''' <summary>
    ''' Three buttons share this handler, and the sender decides whether to preview or run.
    ''' </summary>
    Private Sub Button_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click, Button_StartSaveAs.Click, Button_Preview.Click
        On Error Resume Next
        ' With an empty table only the warning appears and nothing is started.
        If FOknoNumberPDF.Tablica.Rows.Count = 0 Then
            MsgBox(FOknoNumberPDF.MSG0013.Text, MsgBoxStyle.Exclamation + MsgBoxStyle.SystemModal + MsgBoxStyle.OkOnly, NamePrograma)
            Exit Sub
        End If
        ' The flag is cleared first so that a Stop left over from an earlier run does not halt
        ' this one.
        Prervat = False
        If sender Is Button_Preview Then
            FOknoParentNumberModulStart.SubPreviewNumber()
        Else
            ' True is passed only for the save-as button.
            FOknoParentNumberModulStart.SubStartNumber(sender Is Button_StartSaveAs)
            ' The thumbnails are refreshed after a real run but not after a preview.
            FOknoNumberPDFModulThrumbo.SubShowThumbo()
        End If
    End Sub
    Private Sub Button_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop.Click
        On Error Resume Next
        ' Only sets the shared flag, which the next start clears again.
        Prervat = True
    End Sub

End Class
