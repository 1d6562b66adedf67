<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentDelete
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
        Me.Frame_Delete = New GroupBox With {.Text = "Pages", .Location = New Point(6, 54), .Size = New Size(278, 112)}
        Me.Option_Delete = New RadioButton With {.Text = "Delete pages", .Location = New Point(10, 18), .AutoSize = True, .Checked = True}
        Me.Option_Ostavit = New RadioButton With {.Text = "Keep only pages", .Location = New Point(10, 40), .AutoSize = True}
        Me.Check_OstavitFastMetod = New CheckBox With {.Text = "Fast way of keeping", .Location = New Point(28, 62), .AutoSize = True}
        Me.TXT_ViborPage = New Label With {.Text = "Pages (e.g. 1,3,5-7):", .Location = New Point(10, 88), .AutoSize = True}
        Me.Text_ViborPage = New TextBox With {.Location = New Point(150, 85), .Size = New Size(118, 20)}
        Me.Button_Start = New Button With {.Text = "Save", .Location = New Point(6, 172), .Size = New Size(88, 26)}
        Me.Button_StartSaveAs = New Button With {.Text = "Save as...", .Location = New Point(101, 172), .Size = New Size(88, 26)}
        Me.Button_Stop = New Button With {.Text = "Stop", .Location = New Point(196, 172), .Size = New Size(88, 26)}
        Me.SuspendLayout()
        Me.Frame_File.Controls.AddRange(New Control() {Me.Option_FileAll, Me.Option_FileActiv})
        Me.Frame_Delete.Controls.AddRange(New Control() {Me.Option_Delete, Me.Option_Ostavit, Me.Check_OstavitFastMetod, Me.TXT_ViborPage, Me.Text_ViborPage})
        Me.Controls.AddRange(New Control() {Me.Frame_File, Me.Frame_Delete, Me.Button_Start, Me.Button_StartSaveAs, Me.Button_Stop})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New Size(290, 204)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FOknoParentDelete"
        Me.ResumeLayout(False)
    End Sub
    Public WithEvents Frame_File As System.Windows.Forms.GroupBox
    Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
    Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Delete As System.Windows.Forms.GroupBox
    Public WithEvents Option_Delete As System.Windows.Forms.RadioButton
    Public WithEvents Option_Ostavit As System.Windows.Forms.RadioButton
    Public WithEvents Check_OstavitFastMetod As System.Windows.Forms.CheckBox
    Friend WithEvents TXT_ViborPage As System.Windows.Forms.Label
    Friend WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Button_Stop As System.Windows.Forms.Button
End Class
