<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentNastroika
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public WithEvents Button_Save As System.Windows.Forms.Button
    Public WithEvents Frame_Deystvie As System.Windows.Forms.GroupBox
    Public WithEvents Check_DeystvieTransformFile As System.Windows.Forms.CheckBox
    Public WithEvents Check_DeystvieZamenaFont As System.Windows.Forms.CheckBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents Check_ShowMsgJob As System.Windows.Forms.CheckBox
    Public WithEvents Check_NumberOknoProsmotr As System.Windows.Forms.CheckBox
    Public WithEvents Check_ShowMsgOpenFolder As System.Windows.Forms.CheckBox
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Check_ProverkaObnovlenia As System.Windows.Forms.CheckBox
    Public WithEvents Check_Normalizacia As System.Windows.Forms.CheckBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Check_SaveKoordinatiOknoProsmotr As System.Windows.Forms.CheckBox
    Public WithEvents Check_SaveKoordinatiFOknoNumberPDF As System.Windows.Forms.CheckBox
    Friend WithEvents MSGsave As System.Windows.Forms.Label
    Public WithEvents Button_PoUmolsaniu As System.Windows.Forms.Button
    Public WithEvents Button_ShowNews As System.Windows.Forms.Button
    Friend WithEvents Check_IgnorDublicatNameFile As System.Windows.Forms.CheckBox
#End Region


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoParentNastroika))
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Frame_Deystvie = New System.Windows.Forms.GroupBox()
        Me.Check_DeystvieTransformFile = New System.Windows.Forms.CheckBox()
        Me.Check_DeystvieZamenaFont = New System.Windows.Forms.CheckBox()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.Check_IgnorDublicatNameFile = New System.Windows.Forms.CheckBox()
        Me.Check_Normalizacia = New System.Windows.Forms.CheckBox()
        Me.Check_ShowMsgJob = New System.Windows.Forms.CheckBox()
        Me.Check_NumberOknoProsmotr = New System.Windows.Forms.CheckBox()
        Me.Check_ShowMsgOpenFolder = New System.Windows.Forms.CheckBox()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.Check_ProverkaObnovlenia = New System.Windows.Forms.CheckBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Check_SaveKoordinatiOknoProsmotr = New System.Windows.Forms.CheckBox()
        Me.Check_SaveKoordinatiFOknoNumberPDF = New System.Windows.Forms.CheckBox()
        Me.MSGsave = New System.Windows.Forms.Label()
        Me.Button_PoUmolsaniu = New System.Windows.Forms.Button()
        Me.Button_ShowNews = New System.Windows.Forms.Button()
        Me.Frame_Deystvie.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Save
        '
        Me.Button_Save.AccessibleDescription = Nothing
        Me.Button_Save.AccessibleName = Nothing
        resources.ApplyResources(Me.Button_Save, "Button_Save")
        Me.Button_Save.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Save.BackgroundImage = Nothing
        Me.Button_Save.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Save.Font = Nothing
        Me.Button_Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.UseVisualStyleBackColor = False
        '
        'Frame_Deystvie
        '
        Me.Frame_Deystvie.AccessibleDescription = Nothing
        Me.Frame_Deystvie.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame_Deystvie, "Frame_Deystvie")
        Me.Frame_Deystvie.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_Deystvie.BackgroundImage = Nothing
        Me.Frame_Deystvie.Controls.Add(Me.Check_DeystvieTransformFile)
        Me.Frame_Deystvie.Controls.Add(Me.Check_DeystvieZamenaFont)
        Me.Frame_Deystvie.Font = Nothing
        Me.Frame_Deystvie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_Deystvie.Name = "Frame_Deystvie"
        Me.Frame_Deystvie.TabStop = False
        '
        'Check_DeystvieTransformFile
        '
        Me.Check_DeystvieTransformFile.AccessibleDescription = Nothing
        Me.Check_DeystvieTransformFile.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_DeystvieTransformFile, "Check_DeystvieTransformFile")
        Me.Check_DeystvieTransformFile.BackColor = System.Drawing.SystemColors.Control
        Me.Check_DeystvieTransformFile.BackgroundImage = Nothing
        Me.Check_DeystvieTransformFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_DeystvieTransformFile.Font = Nothing
        Me.Check_DeystvieTransformFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_DeystvieTransformFile.Name = "Check_DeystvieTransformFile"
        Me.Check_DeystvieTransformFile.UseVisualStyleBackColor = False
        '
        'Check_DeystvieZamenaFont
        '
        Me.Check_DeystvieZamenaFont.AccessibleDescription = Nothing
        Me.Check_DeystvieZamenaFont.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_DeystvieZamenaFont, "Check_DeystvieZamenaFont")
        Me.Check_DeystvieZamenaFont.BackColor = System.Drawing.SystemColors.Control
        Me.Check_DeystvieZamenaFont.BackgroundImage = Nothing
        Me.Check_DeystvieZamenaFont.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_DeystvieZamenaFont.Font = Nothing
        Me.Check_DeystvieZamenaFont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_DeystvieZamenaFont.Name = "Check_DeystvieZamenaFont"
        Me.Check_DeystvieZamenaFont.UseVisualStyleBackColor = False
        '
        'Frame10
        '
        Me.Frame10.AccessibleDescription = Nothing
        Me.Frame10.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame10, "Frame10")
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.BackgroundImage = Nothing
        Me.Frame10.Controls.Add(Me.Check_IgnorDublicatNameFile)
        Me.Frame10.Controls.Add(Me.Check_Normalizacia)
        Me.Frame10.Controls.Add(Me.Check_ShowMsgJob)
        Me.Frame10.Controls.Add(Me.Check_NumberOknoProsmotr)
        Me.Frame10.Controls.Add(Me.Check_ShowMsgOpenFolder)
        Me.Frame10.Font = Nothing
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Name = "Frame10"
        Me.Frame10.TabStop = False
        '
        'Check_IgnorDublicatNameFile
        '
        Me.Check_IgnorDublicatNameFile.AccessibleDescription = Nothing
        Me.Check_IgnorDublicatNameFile.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_IgnorDublicatNameFile, "Check_IgnorDublicatNameFile")
        Me.Check_IgnorDublicatNameFile.BackgroundImage = Nothing
        Me.Check_IgnorDublicatNameFile.Checked = True
        Me.Check_IgnorDublicatNameFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_IgnorDublicatNameFile.Font = Nothing
        Me.Check_IgnorDublicatNameFile.Name = "Check_IgnorDublicatNameFile"
        Me.Check_IgnorDublicatNameFile.UseVisualStyleBackColor = True
        '
        'Check_Normalizacia
        '
        Me.Check_Normalizacia.AccessibleDescription = Nothing
        Me.Check_Normalizacia.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_Normalizacia, "Check_Normalizacia")
        Me.Check_Normalizacia.BackColor = System.Drawing.SystemColors.Control
        Me.Check_Normalizacia.BackgroundImage = Nothing
        Me.Check_Normalizacia.Checked = True
        Me.Check_Normalizacia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Normalizacia.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_Normalizacia.Font = Nothing
        Me.Check_Normalizacia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_Normalizacia.Name = "Check_Normalizacia"
        Me.Check_Normalizacia.UseVisualStyleBackColor = False
        '
        'Check_ShowMsgJob
        '
        Me.Check_ShowMsgJob.AccessibleDescription = Nothing
        Me.Check_ShowMsgJob.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_ShowMsgJob, "Check_ShowMsgJob")
        Me.Check_ShowMsgJob.BackColor = System.Drawing.SystemColors.Control
        Me.Check_ShowMsgJob.BackgroundImage = Nothing
        Me.Check_ShowMsgJob.Checked = True
        Me.Check_ShowMsgJob.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_ShowMsgJob.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_ShowMsgJob.Font = Nothing
        Me.Check_ShowMsgJob.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_ShowMsgJob.Name = "Check_ShowMsgJob"
        Me.Check_ShowMsgJob.UseVisualStyleBackColor = False
        '
        'Check_NumberOknoProsmotr
        '
        Me.Check_NumberOknoProsmotr.AccessibleDescription = Nothing
        Me.Check_NumberOknoProsmotr.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_NumberOknoProsmotr, "Check_NumberOknoProsmotr")
        Me.Check_NumberOknoProsmotr.BackColor = System.Drawing.SystemColors.Control
        Me.Check_NumberOknoProsmotr.BackgroundImage = Nothing
        Me.Check_NumberOknoProsmotr.Checked = True
        Me.Check_NumberOknoProsmotr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_NumberOknoProsmotr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_NumberOknoProsmotr.Font = Nothing
        Me.Check_NumberOknoProsmotr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_NumberOknoProsmotr.Name = "Check_NumberOknoProsmotr"
        Me.Check_NumberOknoProsmotr.UseVisualStyleBackColor = False
        '
        'Check_ShowMsgOpenFolder
        '
        Me.Check_ShowMsgOpenFolder.AccessibleDescription = Nothing
        Me.Check_ShowMsgOpenFolder.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_ShowMsgOpenFolder, "Check_ShowMsgOpenFolder")
        Me.Check_ShowMsgOpenFolder.BackColor = System.Drawing.SystemColors.Control
        Me.Check_ShowMsgOpenFolder.BackgroundImage = Nothing
        Me.Check_ShowMsgOpenFolder.Checked = True
        Me.Check_ShowMsgOpenFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_ShowMsgOpenFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_ShowMsgOpenFolder.Font = Nothing
        Me.Check_ShowMsgOpenFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_ShowMsgOpenFolder.Name = "Check_ShowMsgOpenFolder"
        Me.Check_ShowMsgOpenFolder.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.AccessibleDescription = Nothing
        Me.Frame9.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame9, "Frame9")
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.BackgroundImage = Nothing
        Me.Frame9.Controls.Add(Me.Check_ProverkaObnovlenia)
        Me.Frame9.Font = Nothing
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Name = "Frame9"
        Me.Frame9.TabStop = False
        '
        'Check_ProverkaObnovlenia
        '
        Me.Check_ProverkaObnovlenia.AccessibleDescription = Nothing
        Me.Check_ProverkaObnovlenia.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_ProverkaObnovlenia, "Check_ProverkaObnovlenia")
        Me.Check_ProverkaObnovlenia.BackColor = System.Drawing.SystemColors.Control
        Me.Check_ProverkaObnovlenia.BackgroundImage = Nothing
        Me.Check_ProverkaObnovlenia.Checked = True
        Me.Check_ProverkaObnovlenia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_ProverkaObnovlenia.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_ProverkaObnovlenia.Font = Nothing
        Me.Check_ProverkaObnovlenia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_ProverkaObnovlenia.Name = "Check_ProverkaObnovlenia"
        Me.Check_ProverkaObnovlenia.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.AccessibleDescription = Nothing
        Me.Frame3.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame3, "Frame3")
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.BackgroundImage = Nothing
        Me.Frame3.Controls.Add(Me.Check_SaveKoordinatiOknoProsmotr)
        Me.Frame3.Controls.Add(Me.Check_SaveKoordinatiFOknoNumberPDF)
        Me.Frame3.Font = Nothing
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Name = "Frame3"
        Me.Frame3.TabStop = False
        '
        'Check_SaveKoordinatiOknoProsmotr
        '
        Me.Check_SaveKoordinatiOknoProsmotr.AccessibleDescription = Nothing
        Me.Check_SaveKoordinatiOknoProsmotr.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_SaveKoordinatiOknoProsmotr, "Check_SaveKoordinatiOknoProsmotr")
        Me.Check_SaveKoordinatiOknoProsmotr.BackColor = System.Drawing.SystemColors.Control
        Me.Check_SaveKoordinatiOknoProsmotr.BackgroundImage = Nothing
        Me.Check_SaveKoordinatiOknoProsmotr.Checked = True
        Me.Check_SaveKoordinatiOknoProsmotr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_SaveKoordinatiOknoProsmotr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_SaveKoordinatiOknoProsmotr.Font = Nothing
        Me.Check_SaveKoordinatiOknoProsmotr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_SaveKoordinatiOknoProsmotr.Name = "Check_SaveKoordinatiOknoProsmotr"
        Me.Check_SaveKoordinatiOknoProsmotr.UseVisualStyleBackColor = False
        '
        'Check_SaveKoordinatiFOknoNumberPDF
        '
        Me.Check_SaveKoordinatiFOknoNumberPDF.AccessibleDescription = Nothing
        Me.Check_SaveKoordinatiFOknoNumberPDF.AccessibleName = Nothing
        resources.ApplyResources(Me.Check_SaveKoordinatiFOknoNumberPDF, "Check_SaveKoordinatiFOknoNumberPDF")
        Me.Check_SaveKoordinatiFOknoNumberPDF.BackColor = System.Drawing.SystemColors.Control
        Me.Check_SaveKoordinatiFOknoNumberPDF.BackgroundImage = Nothing
        Me.Check_SaveKoordinatiFOknoNumberPDF.Checked = True
        Me.Check_SaveKoordinatiFOknoNumberPDF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_SaveKoordinatiFOknoNumberPDF.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_SaveKoordinatiFOknoNumberPDF.Font = Nothing
        Me.Check_SaveKoordinatiFOknoNumberPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_SaveKoordinatiFOknoNumberPDF.Name = "Check_SaveKoordinatiFOknoNumberPDF"
        Me.Check_SaveKoordinatiFOknoNumberPDF.UseVisualStyleBackColor = False
        '
        'MSGsave
        '
        Me.MSGsave.AccessibleDescription = Nothing
        Me.MSGsave.AccessibleName = Nothing
        resources.ApplyResources(Me.MSGsave, "MSGsave")
        Me.MSGsave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MSGsave.Font = Nothing
        Me.MSGsave.Name = "MSGsave"
        '
        'Button_PoUmolsaniu
        '
        Me.Button_PoUmolsaniu.AccessibleDescription = Nothing
        Me.Button_PoUmolsaniu.AccessibleName = Nothing
        resources.ApplyResources(Me.Button_PoUmolsaniu, "Button_PoUmolsaniu")
        Me.Button_PoUmolsaniu.BackColor = System.Drawing.SystemColors.Control
        Me.Button_PoUmolsaniu.BackgroundImage = Nothing
        Me.Button_PoUmolsaniu.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_PoUmolsaniu.Font = Nothing
        Me.Button_PoUmolsaniu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_PoUmolsaniu.Name = "Button_PoUmolsaniu"
        Me.Button_PoUmolsaniu.UseVisualStyleBackColor = False
        '
        'Button_ShowNews
        '
        Me.Button_ShowNews.AccessibleDescription = Nothing
        Me.Button_ShowNews.AccessibleName = Nothing
        resources.ApplyResources(Me.Button_ShowNews, "Button_ShowNews")
        Me.Button_ShowNews.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ShowNews.BackgroundImage = Nothing
        Me.Button_ShowNews.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ShowNews.Font = Nothing
        Me.Button_ShowNews.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ShowNews.Name = "Button_ShowNews"
        Me.Button_ShowNews.UseVisualStyleBackColor = False
        '
        'FOknoParentNastroika
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Button_ShowNews)
        Me.Controls.Add(Me.MSGsave)
        Me.Controls.Add(Me.Button_PoUmolsaniu)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.Frame_Deystvie)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Frame9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.Name = "FOknoParentNastroika"
        Me.Frame_Deystvie.ResumeLayout(False)
        Me.Frame_Deystvie.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
