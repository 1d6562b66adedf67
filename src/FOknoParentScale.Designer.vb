<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentScale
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
        Me.Frame_Page = New GroupBox With {.Text = "Pages", .Location = New Point(6, 54), .Size = New Size(278, 68)}
        Me.Option_AllPage = New RadioButton With {.Text = "All pages", .Location = New Point(10, 18), .AutoSize = True, .Checked = True}
        Me.Option_ViborPage = New RadioButton With {.Text = "Pages (1,3,5-7):", .Location = New Point(10, 42), .AutoSize = True}
        Me.Text_ViborPage = New TextBox With {.Location = New Point(140, 40), .Size = New Size(128, 20)}
        Me.Frame_Format = New GroupBox With {.Text = "Paper size", .Location = New Point(6, 126), .Size = New Size(278, 70)}
        Me.Combo_ScaleFormat = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(10, 18), .Size = New Size(120, 21)}
        Me.Combo_ScaleFormat.Items.AddRange(New Object() {"A0", "A1", "A2", "A3", "A4", "A5", "A6", "Letter", "Legal", "Tabloid"})
        Me.Combo_ScaleFormat.SelectedIndex = 4
        Me.Check_ScaleCenter = New CheckBox With {.Text = "Centre on the page", .Location = New Point(10, 44), .AutoSize = True, .Checked = True}
        Me.Button_Start = New Button With {.Text = "Save", .Location = New Point(6, 202), .Size = New Size(88, 26)}
        Me.Button_StartSaveAs = New Button With {.Text = "Save as...", .Location = New Point(101, 202), .Size = New Size(88, 26)}
        Me.Button_Stop = New Button With {.Text = "Stop", .Location = New Point(196, 202), .Size = New Size(88, 26)}
        Me.SuspendLayout()
        Me.Frame_File.Controls.AddRange(New Control() {Me.Option_FileAll, Me.Option_FileActiv})
        Me.Frame_Page.Controls.AddRange(New Control() {Me.Option_AllPage, Me.Option_ViborPage, Me.Text_ViborPage})
        Me.Frame_Format.Controls.AddRange(New Control() {Me.Combo_ScaleFormat, Me.Check_ScaleCenter})
        Me.Controls.AddRange(New Control() {Me.Frame_File, Me.Frame_Page, Me.Frame_Format, Me.Button_Start, Me.Button_StartSaveAs, Me.Button_Stop})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New Size(290, 234)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FOknoParentScale"
        Me.ResumeLayout(False)
    End Sub
    Public WithEvents Frame_File As System.Windows.Forms.GroupBox
    Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
    Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Page As System.Windows.Forms.GroupBox
    Public WithEvents Option_AllPage As System.Windows.Forms.RadioButton
    Public WithEvents Option_ViborPage As System.Windows.Forms.RadioButton
    Public WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Public WithEvents Frame_Format As System.Windows.Forms.GroupBox
    Public WithEvents Combo_ScaleFormat As System.Windows.Forms.ComboBox
    Public WithEvents Check_ScaleCenter As System.Windows.Forms.CheckBox
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Button_Stop As System.Windows.Forms.Button
End Class
