<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentLayer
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
        Me.Frame_Page = New GroupBox With {.Text = "Layers used on", .Location = New Point(6, 54), .Size = New Size(278, 68)}
        Me.Option_AllPage = New RadioButton With {.Text = "All pages", .Location = New Point(10, 18), .AutoSize = True, .Checked = True}
        Me.Option_ViborPage = New RadioButton With {.Text = "Pages (1,3,5-7):", .Location = New Point(10, 42), .AutoSize = True}
        Me.Text_ViborPage = New TextBox With {.Location = New Point(140, 40), .Size = New Size(128, 20)}
        Me.Frame_Deystvie = New GroupBox With {.Text = "Action", .Location = New Point(6, 126), .Size = New Size(278, 90)}
        Me.Option_VidimostON = New RadioButton With {.Text = "Show", .Location = New Point(10, 18), .AutoSize = True, .Checked = True}
        Me.Option_VidimostOFF = New RadioButton With {.Text = "Hide", .Location = New Point(140, 18), .AutoSize = True}
        Me.Option_ZablokON = New RadioButton With {.Text = "Lock", .Location = New Point(10, 40), .AutoSize = True}
        Me.Option_ZablokOFF = New RadioButton With {.Text = "Unlock", .Location = New Point(140, 40), .AutoSize = True}
        Me.Option_LayerDelete = New RadioButton With {.Text = "Delete", .Location = New Point(10, 62), .AutoSize = True}
        Me.Option_LayerPereimenovat = New RadioButton With {.Text = "Rename", .Location = New Point(140, 62), .AutoSize = True}
        Me.Frame_Layer = New GroupBox With {.Text = "Layer", .Location = New Point(6, 220), .Size = New Size(278, 118)}
        Me.Check_LayerALL = New CheckBox With {.Text = "All layers", .Location = New Point(10, 18), .AutoSize = True}
        Me.Text_LayerName = New TextBox With {.Location = New Point(120, 42), .Size = New Size(148, 20)}
        Me.Text_LayerOldName = New TextBox With {.Location = New Point(120, 66), .Size = New Size(148, 20)}
        Me.Text_LayerNewName = New TextBox With {.Location = New Point(120, 90), .Size = New Size(148, 20)}
        Me.Button_Start = New Button With {.Text = "Save", .Location = New Point(6, 344), .Size = New Size(88, 26)}
        Me.Button_StartSaveAs = New Button With {.Text = "Save as...", .Location = New Point(101, 344), .Size = New Size(88, 26)}
        Me.Button_Stop = New Button With {.Text = "Stop", .Location = New Point(196, 344), .Size = New Size(88, 26)}
        Me.SuspendLayout()
        Me.Frame_File.Controls.AddRange(New Control() {Me.Option_FileAll, Me.Option_FileActiv})
        Me.Frame_Page.Controls.AddRange(New Control() {Me.Option_AllPage, Me.Option_ViborPage, Me.Text_ViborPage})
        Me.Frame_Deystvie.Controls.AddRange(New Control() {Me.Option_VidimostON, Me.Option_VidimostOFF, Me.Option_ZablokON, Me.Option_ZablokOFF, Me.Option_LayerDelete, Me.Option_LayerPereimenovat})
        Me.Frame_Layer.Controls.AddRange(New Control() {Me.Check_LayerALL, Me.Text_LayerName, Me.Text_LayerOldName, Me.Text_LayerNewName,
            New Label With {.Text = "Layer name:", .Location = New Point(10, 45), .AutoSize = True},
            New Label With {.Text = "Rename from:", .Location = New Point(10, 69), .AutoSize = True},
            New Label With {.Text = "Rename to:", .Location = New Point(10, 93), .AutoSize = True}})
        Me.Controls.AddRange(New Control() {Me.Frame_File, Me.Frame_Page, Me.Frame_Deystvie, Me.Frame_Layer, Me.Button_Start, Me.Button_StartSaveAs, Me.Button_Stop})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New Size(290, 376)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FOknoParentLayer"
        Me.ResumeLayout(False)
    End Sub
    Public WithEvents Frame_File As System.Windows.Forms.GroupBox
    Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
    Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Page As System.Windows.Forms.GroupBox
    Public WithEvents Option_AllPage As System.Windows.Forms.RadioButton
    Public WithEvents Option_ViborPage As System.Windows.Forms.RadioButton
    Public WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Public WithEvents Frame_Deystvie As System.Windows.Forms.GroupBox
    Public WithEvents Option_VidimostON As System.Windows.Forms.RadioButton
    Public WithEvents Option_VidimostOFF As System.Windows.Forms.RadioButton
    Public WithEvents Option_ZablokON As System.Windows.Forms.RadioButton
    Public WithEvents Option_ZablokOFF As System.Windows.Forms.RadioButton
    Public WithEvents Option_LayerDelete As System.Windows.Forms.RadioButton
    Public WithEvents Option_LayerPereimenovat As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Layer As System.Windows.Forms.GroupBox
    Public WithEvents Check_LayerALL As System.Windows.Forms.CheckBox
    Public WithEvents Text_LayerName As System.Windows.Forms.TextBox
    Public WithEvents Text_LayerOldName As System.Windows.Forms.TextBox
    Public WithEvents Text_LayerNewName As System.Windows.Forms.TextBox
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Button_Stop As System.Windows.Forms.Button
End Class
