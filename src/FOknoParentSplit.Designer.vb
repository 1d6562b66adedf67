<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentSplit
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Можно изменить ее с помощью конструктора форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoParentSplit))
    Me.Frame_Split = New System.Windows.Forms.GroupBox()
    Me.Check_SplitOneFile = New System.Windows.Forms.CheckBox()
    Me.Option_SplitChetniePage = New System.Windows.Forms.RadioButton()
    Me.Check_SplitScanPustoiPage = New System.Windows.Forms.CheckBox()
    Me.Option_SplitOtdelnoPage = New System.Windows.Forms.RadioButton()
    Me.Option_SplitNeChetniePage = New System.Windows.Forms.RadioButton()
    Me.Option_SplitPustoiPage = New System.Windows.Forms.RadioButton()
    Me.FramePicselPage = New System.Windows.Forms.GroupBox()
    Me.Text_ProcentPicselPage = New System.Windows.Forms.TextBox()
    Me.TXT_ColorPageQuality = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.TXT_ColorPageSpeed = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TXT_ColorPage = New System.Windows.Forms.Label()
    Me.Slider_KachestvoPicselPage = New System.Windows.Forms.TrackBar()
    Me.Frame11 = New System.Windows.Forms.GroupBox()
    Me.Option_FileActiv = New System.Windows.Forms.RadioButton()
    Me.Option_FileAll = New System.Windows.Forms.RadioButton()
    Me.Button_Start = New System.Windows.Forms.Button()
    Me.Button_Stop = New System.Windows.Forms.Button()
    Me.Frame_ViborExportPage = New System.Windows.Forms.GroupBox()
    Me.TXT_ViborPage = New System.Windows.Forms.Label()
    Me.Text_ViborPage = New System.Windows.Forms.TextBox()
    Me.Option_AllPage = New System.Windows.Forms.RadioButton()
    Me.Option_ViborPage = New System.Windows.Forms.RadioButton()
    Me.Frame_Split.SuspendLayout()
    Me.FramePicselPage.SuspendLayout()
    CType(Me.Slider_KachestvoPicselPage, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Frame11.SuspendLayout()
    Me.Frame_ViborExportPage.SuspendLayout()
    Me.SuspendLayout()
    '
    'Frame_Split
    '
    Me.Frame_Split.AccessibleDescription = Nothing
    Me.Frame_Split.AccessibleName = Nothing
    resources.ApplyResources(Me.Frame_Split, "Frame_Split")
    Me.Frame_Split.BackColor = System.Drawing.SystemColors.Control
    Me.Frame_Split.BackgroundImage = Nothing
    Me.Frame_Split.Controls.Add(Me.Check_SplitOneFile)
    Me.Frame_Split.Controls.Add(Me.Option_SplitChetniePage)
    Me.Frame_Split.Controls.Add(Me.Check_SplitScanPustoiPage)
    Me.Frame_Split.Controls.Add(Me.Option_SplitOtdelnoPage)
    Me.Frame_Split.Controls.Add(Me.Option_SplitNeChetniePage)
    Me.Frame_Split.Controls.Add(Me.Option_SplitPustoiPage)
    Me.Frame_Split.Font = Nothing
    Me.Frame_Split.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame_Split.Name = "Frame_Split"
    Me.Frame_Split.TabStop = false
    '
    'Check_SplitOneFile
    '
    Me.Check_SplitOneFile.AccessibleDescription = Nothing
    Me.Check_SplitOneFile.AccessibleName = Nothing
    resources.ApplyResources(Me.Check_SplitOneFile, "Check_SplitOneFile")
    Me.Check_SplitOneFile.BackColor = System.Drawing.SystemColors.Control
    Me.Check_SplitOneFile.BackgroundImage = Nothing
    Me.Check_SplitOneFile.Cursor = System.Windows.Forms.Cursors.Default
    Me.Check_SplitOneFile.Font = Nothing
    Me.Check_SplitOneFile.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Check_SplitOneFile.Name = "Check_SplitOneFile"
    Me.Check_SplitOneFile.UseVisualStyleBackColor = false
    '
    'Option_SplitChetniePage
    '
    Me.Option_SplitChetniePage.AccessibleDescription = Nothing
    Me.Option_SplitChetniePage.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_SplitChetniePage, "Option_SplitChetniePage")
    Me.Option_SplitChetniePage.BackColor = System.Drawing.SystemColors.Control
    Me.Option_SplitChetniePage.BackgroundImage = Nothing
    Me.Option_SplitChetniePage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_SplitChetniePage.Font = Nothing
    Me.Option_SplitChetniePage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_SplitChetniePage.Name = "Option_SplitChetniePage"
    Me.Option_SplitChetniePage.TabStop = true
    Me.Option_SplitChetniePage.UseVisualStyleBackColor = false
    '
    'Check_SplitScanPustoiPage
    '
    Me.Check_SplitScanPustoiPage.AccessibleDescription = Nothing
    Me.Check_SplitScanPustoiPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Check_SplitScanPustoiPage, "Check_SplitScanPustoiPage")
    Me.Check_SplitScanPustoiPage.BackColor = System.Drawing.SystemColors.Control
    Me.Check_SplitScanPustoiPage.BackgroundImage = Nothing
    Me.Check_SplitScanPustoiPage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Check_SplitScanPustoiPage.Font = Nothing
    Me.Check_SplitScanPustoiPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Check_SplitScanPustoiPage.Name = "Check_SplitScanPustoiPage"
    Me.Check_SplitScanPustoiPage.UseVisualStyleBackColor = false
    '
    'Option_SplitOtdelnoPage
    '
    Me.Option_SplitOtdelnoPage.AccessibleDescription = Nothing
    Me.Option_SplitOtdelnoPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_SplitOtdelnoPage, "Option_SplitOtdelnoPage")
    Me.Option_SplitOtdelnoPage.BackColor = System.Drawing.SystemColors.Control
    Me.Option_SplitOtdelnoPage.BackgroundImage = Nothing
    Me.Option_SplitOtdelnoPage.Checked = true
    Me.Option_SplitOtdelnoPage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_SplitOtdelnoPage.Font = Nothing
    Me.Option_SplitOtdelnoPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_SplitOtdelnoPage.Name = "Option_SplitOtdelnoPage"
    Me.Option_SplitOtdelnoPage.TabStop = true
    Me.Option_SplitOtdelnoPage.UseVisualStyleBackColor = false
    '
    'Option_SplitNeChetniePage
    '
    Me.Option_SplitNeChetniePage.AccessibleDescription = Nothing
    Me.Option_SplitNeChetniePage.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_SplitNeChetniePage, "Option_SplitNeChetniePage")
    Me.Option_SplitNeChetniePage.BackColor = System.Drawing.SystemColors.Control
    Me.Option_SplitNeChetniePage.BackgroundImage = Nothing
    Me.Option_SplitNeChetniePage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_SplitNeChetniePage.Font = Nothing
    Me.Option_SplitNeChetniePage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_SplitNeChetniePage.Name = "Option_SplitNeChetniePage"
    Me.Option_SplitNeChetniePage.TabStop = true
    Me.Option_SplitNeChetniePage.UseVisualStyleBackColor = false
    '
    'Option_SplitPustoiPage
    '
    Me.Option_SplitPustoiPage.AccessibleDescription = Nothing
    Me.Option_SplitPustoiPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_SplitPustoiPage, "Option_SplitPustoiPage")
    Me.Option_SplitPustoiPage.BackColor = System.Drawing.SystemColors.Control
    Me.Option_SplitPustoiPage.BackgroundImage = Nothing
    Me.Option_SplitPustoiPage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_SplitPustoiPage.Font = Nothing
    Me.Option_SplitPustoiPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_SplitPustoiPage.Name = "Option_SplitPustoiPage"
    Me.Option_SplitPustoiPage.TabStop = true
    Me.Option_SplitPustoiPage.UseVisualStyleBackColor = false
    '
    'FramePicselPage
    '
    Me.FramePicselPage.AccessibleDescription = Nothing
    Me.FramePicselPage.AccessibleName = Nothing
    resources.ApplyResources(Me.FramePicselPage, "FramePicselPage")
    Me.FramePicselPage.BackColor = System.Drawing.SystemColors.Control
    Me.FramePicselPage.BackgroundImage = Nothing
    Me.FramePicselPage.Controls.Add(Me.Text_ProcentPicselPage)
    Me.FramePicselPage.Controls.Add(Me.TXT_ColorPageQuality)
    Me.FramePicselPage.Controls.Add(Me.Label6)
    Me.FramePicselPage.Controls.Add(Me.Label5)
    Me.FramePicselPage.Controls.Add(Me.Label4)
    Me.FramePicselPage.Controls.Add(Me.TXT_ColorPageSpeed)
    Me.FramePicselPage.Controls.Add(Me.Label2)
    Me.FramePicselPage.Controls.Add(Me.Label1)
    Me.FramePicselPage.Controls.Add(Me.TXT_ColorPage)
    Me.FramePicselPage.Controls.Add(Me.Slider_KachestvoPicselPage)
    Me.FramePicselPage.Font = Nothing
    Me.FramePicselPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FramePicselPage.Name = "FramePicselPage"
    Me.FramePicselPage.TabStop = false
    '
    'Text_ProcentPicselPage
    '
    Me.Text_ProcentPicselPage.AccessibleDescription = Nothing
    Me.Text_ProcentPicselPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Text_ProcentPicselPage, "Text_ProcentPicselPage")
    Me.Text_ProcentPicselPage.BackgroundImage = Nothing
    Me.Text_ProcentPicselPage.Font = Nothing
    Me.Text_ProcentPicselPage.Name = "Text_ProcentPicselPage"
    '
    'TXT_ColorPageQuality
    '
    Me.TXT_ColorPageQuality.AccessibleDescription = Nothing
    Me.TXT_ColorPageQuality.AccessibleName = Nothing
    resources.ApplyResources(Me.TXT_ColorPageQuality, "TXT_ColorPageQuality")
    Me.TXT_ColorPageQuality.BackColor = System.Drawing.SystemColors.Control
    Me.TXT_ColorPageQuality.Cursor = System.Windows.Forms.Cursors.Default
    Me.TXT_ColorPageQuality.Font = Nothing
    Me.TXT_ColorPageQuality.ForeColor = System.Drawing.SystemColors.ControlText
    Me.TXT_ColorPageQuality.Name = "TXT_ColorPageQuality"
    '
    'Label6
    '
    Me.Label6.AccessibleDescription = Nothing
    Me.Label6.AccessibleName = Nothing
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label6.Font = Nothing
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Name = "Label6"
    '
    'Label5
    '
    Me.Label5.AccessibleDescription = Nothing
    Me.Label5.AccessibleName = Nothing
    resources.ApplyResources(Me.Label5, "Label5")
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label5.Font = Nothing
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Name = "Label5"
    '
    'Label4
    '
    Me.Label4.AccessibleDescription = Nothing
    Me.Label4.AccessibleName = Nothing
    resources.ApplyResources(Me.Label4, "Label4")
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label4.Font = Nothing
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Name = "Label4"
    '
    'TXT_ColorPageSpeed
    '
    Me.TXT_ColorPageSpeed.AccessibleDescription = Nothing
    Me.TXT_ColorPageSpeed.AccessibleName = Nothing
    resources.ApplyResources(Me.TXT_ColorPageSpeed, "TXT_ColorPageSpeed")
    Me.TXT_ColorPageSpeed.BackColor = System.Drawing.SystemColors.Control
    Me.TXT_ColorPageSpeed.Cursor = System.Windows.Forms.Cursors.Default
    Me.TXT_ColorPageSpeed.Font = Nothing
    Me.TXT_ColorPageSpeed.ForeColor = System.Drawing.SystemColors.ControlText
    Me.TXT_ColorPageSpeed.Name = "TXT_ColorPageSpeed"
    '
    'Label2
    '
    Me.Label2.AccessibleDescription = Nothing
    Me.Label2.AccessibleName = Nothing
    resources.ApplyResources(Me.Label2, "Label2")
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label2.Font = Nothing
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Name = "Label2"
    '
    'Label1
    '
    Me.Label1.AccessibleDescription = Nothing
    Me.Label1.AccessibleName = Nothing
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.Font = Nothing
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Name = "Label1"
    '
    'TXT_ColorPage
    '
    Me.TXT_ColorPage.AccessibleDescription = Nothing
    Me.TXT_ColorPage.AccessibleName = Nothing
    resources.ApplyResources(Me.TXT_ColorPage, "TXT_ColorPage")
    Me.TXT_ColorPage.BackColor = System.Drawing.SystemColors.Control
    Me.TXT_ColorPage.Cursor = System.Windows.Forms.Cursors.Default
    Me.TXT_ColorPage.Font = Nothing
    Me.TXT_ColorPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.TXT_ColorPage.Name = "TXT_ColorPage"
    '
    'Slider_KachestvoPicselPage
    '
    Me.Slider_KachestvoPicselPage.AccessibleDescription = Nothing
    Me.Slider_KachestvoPicselPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Slider_KachestvoPicselPage, "Slider_KachestvoPicselPage")
    Me.Slider_KachestvoPicselPage.BackgroundImage = Nothing
    Me.Slider_KachestvoPicselPage.Font = Nothing
    Me.Slider_KachestvoPicselPage.Maximum = 100
    Me.Slider_KachestvoPicselPage.Minimum = 10
    Me.Slider_KachestvoPicselPage.Name = "Slider_KachestvoPicselPage"
    Me.Slider_KachestvoPicselPage.TickStyle = System.Windows.Forms.TickStyle.None
    Me.Slider_KachestvoPicselPage.Value = 35
    '
    'Frame11
    '
    Me.Frame11.AccessibleDescription = Nothing
    Me.Frame11.AccessibleName = Nothing
    resources.ApplyResources(Me.Frame11, "Frame11")
    Me.Frame11.BackColor = System.Drawing.SystemColors.Control
    Me.Frame11.BackgroundImage = Nothing
    Me.Frame11.Controls.Add(Me.Option_FileActiv)
    Me.Frame11.Controls.Add(Me.Option_FileAll)
    Me.Frame11.Font = Nothing
    Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame11.Name = "Frame11"
    Me.Frame11.TabStop = false
    '
    'Option_FileActiv
    '
    Me.Option_FileActiv.AccessibleDescription = Nothing
    Me.Option_FileActiv.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_FileActiv, "Option_FileActiv")
    Me.Option_FileActiv.BackColor = System.Drawing.SystemColors.Control
    Me.Option_FileActiv.BackgroundImage = Nothing
    Me.Option_FileActiv.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_FileActiv.Font = Nothing
    Me.Option_FileActiv.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_FileActiv.Name = "Option_FileActiv"
    Me.Option_FileActiv.TabStop = true
    Me.Option_FileActiv.UseVisualStyleBackColor = false
    '
    'Option_FileAll
    '
    Me.Option_FileAll.AccessibleDescription = Nothing
    Me.Option_FileAll.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_FileAll, "Option_FileAll")
    Me.Option_FileAll.BackColor = System.Drawing.SystemColors.Control
    Me.Option_FileAll.BackgroundImage = Nothing
    Me.Option_FileAll.Checked = true
    Me.Option_FileAll.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_FileAll.Font = Nothing
    Me.Option_FileAll.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_FileAll.Name = "Option_FileAll"
    Me.Option_FileAll.TabStop = true
    Me.Option_FileAll.UseVisualStyleBackColor = false
    '
    'Button_Start
    '
    Me.Button_Start.AccessibleDescription = Nothing
    Me.Button_Start.AccessibleName = Nothing
    resources.ApplyResources(Me.Button_Start, "Button_Start")
    Me.Button_Start.BackColor = System.Drawing.SystemColors.Control
    Me.Button_Start.BackgroundImage = Nothing
    Me.Button_Start.Cursor = System.Windows.Forms.Cursors.Default
    Me.Button_Start.Font = Nothing
    Me.Button_Start.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Button_Start.Name = "Button_Start"
    Me.Button_Start.UseVisualStyleBackColor = false
    '
    'Button_Stop
    '
    Me.Button_Stop.AccessibleDescription = Nothing
    Me.Button_Stop.AccessibleName = Nothing
    resources.ApplyResources(Me.Button_Stop, "Button_Stop")
    Me.Button_Stop.BackColor = System.Drawing.SystemColors.Control
    Me.Button_Stop.BackgroundImage = Nothing
    Me.Button_Stop.Cursor = System.Windows.Forms.Cursors.Default
    Me.Button_Stop.Font = Nothing
    Me.Button_Stop.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Button_Stop.Name = "Button_Stop"
    Me.Button_Stop.UseVisualStyleBackColor = false
    '
    'Frame_ViborExportPage
    '
    Me.Frame_ViborExportPage.AccessibleDescription = Nothing
    Me.Frame_ViborExportPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Frame_ViborExportPage, "Frame_ViborExportPage")
    Me.Frame_ViborExportPage.BackColor = System.Drawing.SystemColors.Control
    Me.Frame_ViborExportPage.BackgroundImage = Nothing
    Me.Frame_ViborExportPage.Controls.Add(Me.TXT_ViborPage)
    Me.Frame_ViborExportPage.Controls.Add(Me.Text_ViborPage)
    Me.Frame_ViborExportPage.Controls.Add(Me.Option_AllPage)
    Me.Frame_ViborExportPage.Controls.Add(Me.Option_ViborPage)
    Me.Frame_ViborExportPage.Font = Nothing
    Me.Frame_ViborExportPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame_ViborExportPage.Name = "Frame_ViborExportPage"
    Me.Frame_ViborExportPage.TabStop = false
    '
    'TXT_ViborPage
    '
    Me.TXT_ViborPage.AccessibleDescription = Nothing
    Me.TXT_ViborPage.AccessibleName = Nothing
    resources.ApplyResources(Me.TXT_ViborPage, "TXT_ViborPage")
    Me.TXT_ViborPage.Font = Nothing
    Me.TXT_ViborPage.Name = "TXT_ViborPage"
    '
    'Text_ViborPage
    '
    Me.Text_ViborPage.AccessibleDescription = Nothing
    Me.Text_ViborPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Text_ViborPage, "Text_ViborPage")
    Me.Text_ViborPage.BackgroundImage = Nothing
    Me.Text_ViborPage.Font = Nothing
    Me.Text_ViborPage.Name = "Text_ViborPage"
    '
    'Option_AllPage
    '
    Me.Option_AllPage.AccessibleDescription = Nothing
    Me.Option_AllPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_AllPage, "Option_AllPage")
    Me.Option_AllPage.BackColor = System.Drawing.SystemColors.Control
    Me.Option_AllPage.BackgroundImage = Nothing
    Me.Option_AllPage.Checked = true
    Me.Option_AllPage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_AllPage.Font = Nothing
    Me.Option_AllPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_AllPage.Name = "Option_AllPage"
    Me.Option_AllPage.TabStop = true
    Me.Option_AllPage.UseVisualStyleBackColor = false
    '
    'Option_ViborPage
    '
    Me.Option_ViborPage.AccessibleDescription = Nothing
    Me.Option_ViborPage.AccessibleName = Nothing
    resources.ApplyResources(Me.Option_ViborPage, "Option_ViborPage")
    Me.Option_ViborPage.BackColor = System.Drawing.SystemColors.Control
    Me.Option_ViborPage.BackgroundImage = Nothing
    Me.Option_ViborPage.Cursor = System.Windows.Forms.Cursors.Default
    Me.Option_ViborPage.Font = Nothing
    Me.Option_ViborPage.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Option_ViborPage.Name = "Option_ViborPage"
    Me.Option_ViborPage.TabStop = true
    Me.Option_ViborPage.UseVisualStyleBackColor = false
    '
    'FOknoParentSplit
    '
    Me.AccessibleDescription = Nothing
    Me.AccessibleName = Nothing
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = Nothing
    Me.Controls.Add(Me.Frame_ViborExportPage)
    Me.Controls.Add(Me.Frame_Split)
    Me.Controls.Add(Me.FramePicselPage)
    Me.Controls.Add(Me.Frame11)
    Me.Controls.Add(Me.Button_Start)
    Me.Controls.Add(Me.Button_Stop)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = Nothing
    Me.Name = "FOknoParentSplit"
    Me.Frame_Split.ResumeLayout(false)
    Me.Frame_Split.PerformLayout
    Me.FramePicselPage.ResumeLayout(false)
    Me.FramePicselPage.PerformLayout
    CType(Me.Slider_KachestvoPicselPage, System.ComponentModel.ISupportInitialize).EndInit
    Me.Frame11.ResumeLayout(false)
    Me.Frame11.PerformLayout
    Me.Frame_ViborExportPage.ResumeLayout(false)
    Me.Frame_ViborExportPage.PerformLayout
    Me.ResumeLayout(false)

End Sub
  Public WithEvents Frame_Split As System.Windows.Forms.GroupBox
  Public WithEvents Check_SplitOneFile As System.Windows.Forms.CheckBox
  Public WithEvents Option_SplitChetniePage As System.Windows.Forms.RadioButton
  Public WithEvents Check_SplitScanPustoiPage As System.Windows.Forms.CheckBox
  Public WithEvents Option_SplitOtdelnoPage As System.Windows.Forms.RadioButton
  Public WithEvents Option_SplitNeChetniePage As System.Windows.Forms.RadioButton
  Public WithEvents Option_SplitPustoiPage As System.Windows.Forms.RadioButton
  Public WithEvents FramePicselPage As System.Windows.Forms.GroupBox
  Public WithEvents TXT_ColorPageQuality As System.Windows.Forms.Label
  Public WithEvents Label6 As System.Windows.Forms.Label
  Public WithEvents Label5 As System.Windows.Forms.Label
  Public WithEvents Label4 As System.Windows.Forms.Label
  Public WithEvents TXT_ColorPageSpeed As System.Windows.Forms.Label
  Public WithEvents Label2 As System.Windows.Forms.Label
  Public WithEvents Label1 As System.Windows.Forms.Label
  Public WithEvents TXT_ColorPage As System.Windows.Forms.Label
  Public WithEvents Frame11 As System.Windows.Forms.GroupBox
  Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
  Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
  Public WithEvents Button_Start As System.Windows.Forms.Button
  Public WithEvents Button_Stop As System.Windows.Forms.Button
  Friend WithEvents Text_ProcentPicselPage As System.Windows.Forms.TextBox
  Public WithEvents Frame_ViborExportPage As System.Windows.Forms.GroupBox
  Friend WithEvents Text_ViborPage As System.Windows.Forms.TextBox
  Public WithEvents Option_AllPage As System.Windows.Forms.RadioButton
  Public WithEvents Option_ViborPage As System.Windows.Forms.RadioButton
  Friend WithEvents Slider_KachestvoPicselPage As System.Windows.Forms.TrackBar
  Friend WithEvents TXT_ViborPage As System.Windows.Forms.Label
End Class
