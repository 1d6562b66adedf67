<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentExport
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Frame_File = New GroupBox With {.Text = "Files", .Location = New Point(6, 4), .Size = New Size(278, 46)}
        Me.Option_FileAll = New RadioButton With {.Text = "All files", .Location = New Point(10, 18), .AutoSize = True, .Checked = True}
        Me.Option_FileActiv = New RadioButton With {.Text = "Active file", .Location = New Point(140, 18), .AutoSize = True}
        Me.Frame_Page = New GroupBox With {.Text = "Pages", .Location = New Point(6, 54), .Size = New Size(278, 70)}
        Me.Option_AllPage = New RadioButton With {.Text = "All pages", .Location = New Point(10, 18), .AutoSize = True, .Checked = True}
        Me.Option_ViborPage = New RadioButton With {.Text = "Pages:", .Location = New Point(10, 42), .AutoSize = True}
        Me.Text_ViborPage = New TextBox With {.Location = New Point(90, 40), .Size = New Size(178, 20)}
        Me.Frame_Format = New GroupBox With {.Text = "Format", .Location = New Point(6, 128), .Size = New Size(278, 70)}
        Me.Option_ExportBMP = New RadioButton With {.Text = "BMP", .Location = New Point(10, 18), .Size = New Size(62, 20)}
        Me.Option_ExportJPEG = New RadioButton With {.Text = "JPEG", .Location = New Point(76, 18), .Size = New Size(62, 20)}
        Me.Option_ExportWMF = New RadioButton With {.Text = "WMF", .Location = New Point(142, 18), .Size = New Size(62, 20)}
        Me.Option_ExportEMF = New RadioButton With {.Text = "EMF", .Location = New Point(208, 18), .Size = New Size(62, 20)}
        Me.Option_ExportEPS = New RadioButton With {.Text = "EPS", .Location = New Point(10, 42), .Size = New Size(62, 20)}
        Me.Option_ExportPNG = New RadioButton With {.Text = "PNG", .Location = New Point(76, 42), .Size = New Size(62, 20), .Checked = True}
        Me.Option_ExportGIF = New RadioButton With {.Text = "GIF", .Location = New Point(142, 42), .Size = New Size(62, 20)}
        Me.Option_ExportTIFF = New RadioButton With {.Text = "TIFF", .Location = New Point(208, 42), .Size = New Size(62, 20)}
        ' Resolution in dpi = Slider_KachestvoExport.Value * 50 (1..12 -> 50..600 dpi).
        Me.Frame_Kachestvo = New GroupBox With {.Text = "Resolution", .Location = New Point(6, 202), .Size = New Size(278, 66)}
        Me.Slider_KachestvoExport = New TrackBar With {.Minimum = 1, .Maximum = 12, .Value = 3, .Location = New Point(6, 16), .Size = New Size(266, 30)}
        Me.TXT_Kachestvo = New Label With {.Text = "50 dpi per step (50-600 dpi)", .Location = New Point(10, 46), .AutoSize = True}
        Me.Button_Start = New Button With {.Text = "Save", .Location = New Point(6, 274), .Size = New Size(88, 26)}
        Me.Button_StartSaveAs = New Button With {.Text = "Save to...", .Location = New Point(101, 274), .Size = New Size(88, 26)}
        Me.Button_Stop = New Button With {.Text = "Stop", .Location = New Point(196, 274), .Size = New Size(88, 26)}
        Me.SuspendLayout()
        Me.Frame_File.Controls.AddRange(New Control() {Me.Option_FileAll, Me.Option_FileActiv})
        Me.Frame_Page.Controls.AddRange(New Control() {Me.Option_AllPage, Me.Option_ViborPage, Me.Text_ViborPage})
        Me.Frame_Format.Controls.AddRange(New Control() {Me.Option_ExportBMP, Me.Option_ExportJPEG, Me.Option_ExportWMF, Me.Option_ExportEMF, Me.Option_ExportEPS, Me.Option_ExportPNG, Me.Option_ExportGIF, Me.Option_ExportTIFF})
        Me.Frame_Kachestvo.Controls.AddRange(New Control() {Me.Slider_KachestvoExport, Me.TXT_Kachestvo})
        Me.Controls.AddRange(New Control() {Me.Frame_File, Me.Frame_Page, Me.Frame_Format, Me.Frame_Kachestvo, Me.Button_Start, Me.Button_StartSaveAs, Me.Button_Stop})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New Size(290, 306)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FOknoParentExport"
        Me.ResumeLayout(False)
    End Sub
    Public WithEvents Frame_File As System.Windows.Forms.GroupBox
    Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
    Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Page As System.Windows.Forms.GroupBox
    Public WithEvents Option_AllPage As System.Windows.Forms.RadioButton
    Public WithEvents Option_ViborPage As System.Windows.Forms.RadioButton
    Friend WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Public WithEvents Frame_Format As System.Windows.Forms.GroupBox
    Public WithEvents Option_ExportBMP As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportJPEG As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportWMF As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportEMF As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportEPS As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportPNG As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportGIF As System.Windows.Forms.RadioButton
    Public WithEvents Option_ExportTIFF As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Kachestvo As System.Windows.Forms.GroupBox
    Public WithEvents Slider_KachestvoExport As System.Windows.Forms.TrackBar
    Friend WithEvents TXT_Kachestvo As System.Windows.Forms.Label
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Button_Stop As System.Windows.Forms.Button
End Class
