<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentRotate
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
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoParentRotate))
        Me.Frame_UgolRotate = New System.Windows.Forms.GroupBox()
        Me.Option_UgolRotate90 = New System.Windows.Forms.RadioButton()
        Me.Option_UgolRotate180 = New System.Windows.Forms.RadioButton()
        Me.Option_UgolRotate270 = New System.Windows.Forms.RadioButton()
        Me.Button_StartSaveAs = New System.Windows.Forms.Button()
        Me.Button_Start = New System.Windows.Forms.Button()
        Me.Frame_ViborRotatePage = New System.Windows.Forms.GroupBox()
        Me.TXT_ViborPage = New System.Windows.Forms.Label()
        Me.Text_ViborPage = New System.Windows.Forms.TextBox()
        Me.Option_ViborPage = New System.Windows.Forms.RadioButton()
        Me.Option_AllPage = New System.Windows.Forms.RadioButton()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.Option_FileAll = New System.Windows.Forms.RadioButton()
        Me.Option_FileActiv = New System.Windows.Forms.RadioButton()
        Me.Button_Stop = New System.Windows.Forms.Button()
        Me.Frame_UgolRotate.SuspendLayout()
        Me.Frame_ViborRotatePage.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame_UgolRotate
        '
        Me.Frame_UgolRotate.AccessibleDescription = Nothing
        Me.Frame_UgolRotate.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame_UgolRotate, "Frame_UgolRotate")
        Me.Frame_UgolRotate.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_UgolRotate.BackgroundImage = Nothing
        Me.Frame_UgolRotate.Controls.Add(Me.Option_UgolRotate90)
        Me.Frame_UgolRotate.Controls.Add(Me.Option_UgolRotate180)
        Me.Frame_UgolRotate.Controls.Add(Me.Option_UgolRotate270)
        Me.Frame_UgolRotate.Font = Nothing
        Me.Frame_UgolRotate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_UgolRotate.Name = "Frame_UgolRotate"
        Me.Frame_UgolRotate.TabStop = False
        '
        'Option_UgolRotate90
        '
        Me.Option_UgolRotate90.AccessibleDescription = Nothing
        Me.Option_UgolRotate90.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_UgolRotate90, "Option_UgolRotate90")
        Me.Option_UgolRotate90.BackColor = System.Drawing.SystemColors.Control
        Me.Option_UgolRotate90.BackgroundImage = Nothing
        Me.Option_UgolRotate90.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_UgolRotate90.Font = Nothing
        Me.Option_UgolRotate90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_UgolRotate90.Name = "Option_UgolRotate90"
        Me.Option_UgolRotate90.TabStop = True
        Me.Option_UgolRotate90.UseVisualStyleBackColor = False
        '
        'Option_UgolRotate180
        '
        Me.Option_UgolRotate180.AccessibleDescription = Nothing
        Me.Option_UgolRotate180.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_UgolRotate180, "Option_UgolRotate180")
        Me.Option_UgolRotate180.BackColor = System.Drawing.SystemColors.Control
        Me.Option_UgolRotate180.BackgroundImage = Nothing
        Me.Option_UgolRotate180.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_UgolRotate180.Font = Nothing
        Me.Option_UgolRotate180.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_UgolRotate180.Name = "Option_UgolRotate180"
        Me.Option_UgolRotate180.TabStop = True
        Me.Option_UgolRotate180.UseVisualStyleBackColor = False
        '
        'Option_UgolRotate270
        '
        Me.Option_UgolRotate270.AccessibleDescription = Nothing
        Me.Option_UgolRotate270.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_UgolRotate270, "Option_UgolRotate270")
        Me.Option_UgolRotate270.BackColor = System.Drawing.SystemColors.Control
        Me.Option_UgolRotate270.BackgroundImage = Nothing
        Me.Option_UgolRotate270.Checked = True
        Me.Option_UgolRotate270.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_UgolRotate270.Font = Nothing
        Me.Option_UgolRotate270.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_UgolRotate270.Name = "Option_UgolRotate270"
        Me.Option_UgolRotate270.TabStop = True
        Me.Option_UgolRotate270.UseVisualStyleBackColor = False
        '
        'Button_StartSaveAs
        '
        Me.Button_StartSaveAs.AccessibleDescription = Nothing
        Me.Button_StartSaveAs.AccessibleName = Nothing
        resources.ApplyResources(Me.Button_StartSaveAs, "Button_StartSaveAs")
        Me.Button_StartSaveAs.BackColor = System.Drawing.SystemColors.Control
        Me.Button_StartSaveAs.BackgroundImage = Nothing
        Me.Button_StartSaveAs.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_StartSaveAs.Font = Nothing
        Me.Button_StartSaveAs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_StartSaveAs.Name = "Button_StartSaveAs"
        Me.Button_StartSaveAs.UseVisualStyleBackColor = False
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
        Me.Button_Start.UseVisualStyleBackColor = False
        '
        'Frame_ViborRotatePage
        '
        Me.Frame_ViborRotatePage.AccessibleDescription = Nothing
        Me.Frame_ViborRotatePage.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame_ViborRotatePage, "Frame_ViborRotatePage")
        Me.Frame_ViborRotatePage.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_ViborRotatePage.BackgroundImage = Nothing
        Me.Frame_ViborRotatePage.Controls.Add(Me.TXT_ViborPage)
        Me.Frame_ViborRotatePage.Controls.Add(Me.Text_ViborPage)
        Me.Frame_ViborRotatePage.Controls.Add(Me.Option_ViborPage)
        Me.Frame_ViborRotatePage.Controls.Add(Me.Option_AllPage)
        Me.Frame_ViborRotatePage.Font = Nothing
        Me.Frame_ViborRotatePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_ViborRotatePage.Name = "Frame_ViborRotatePage"
        Me.Frame_ViborRotatePage.TabStop = False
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
        Me.Option_ViborPage.TabStop = True
        Me.Option_ViborPage.UseVisualStyleBackColor = False
        '
        'Option_AllPage
        '
        Me.Option_AllPage.AccessibleDescription = Nothing
        Me.Option_AllPage.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_AllPage, "Option_AllPage")
        Me.Option_AllPage.BackColor = System.Drawing.SystemColors.Control
        Me.Option_AllPage.BackgroundImage = Nothing
        Me.Option_AllPage.Checked = True
        Me.Option_AllPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_AllPage.Font = Nothing
        Me.Option_AllPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_AllPage.Name = "Option_AllPage"
        Me.Option_AllPage.TabStop = True
        Me.Option_AllPage.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.AccessibleDescription = Nothing
        Me.Frame8.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame8, "Frame8")
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.BackgroundImage = Nothing
        Me.Frame8.Controls.Add(Me.Option_FileAll)
        Me.Frame8.Controls.Add(Me.Option_FileActiv)
        Me.Frame8.Font = Nothing
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Name = "Frame8"
        Me.Frame8.TabStop = False
        '
        'Option_FileAll
        '
        Me.Option_FileAll.AccessibleDescription = Nothing
        Me.Option_FileAll.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_FileAll, "Option_FileAll")
        Me.Option_FileAll.BackColor = System.Drawing.SystemColors.Control
        Me.Option_FileAll.BackgroundImage = Nothing
        Me.Option_FileAll.Checked = True
        Me.Option_FileAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_FileAll.Font = Nothing
        Me.Option_FileAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_FileAll.Name = "Option_FileAll"
        Me.Option_FileAll.TabStop = True
        Me.Option_FileAll.UseVisualStyleBackColor = False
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
        Me.Option_FileActiv.TabStop = True
        Me.Option_FileActiv.UseVisualStyleBackColor = False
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
        Me.Button_Stop.UseVisualStyleBackColor = False
        '
        'FOknoParentRotate
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Frame_UgolRotate)
        Me.Controls.Add(Me.Button_StartSaveAs)
        Me.Controls.Add(Me.Button_Start)
        Me.Controls.Add(Me.Frame_ViborRotatePage)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Button_Stop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.Name = "FOknoParentRotate"
        Me.Frame_UgolRotate.ResumeLayout(False)
        Me.Frame_ViborRotatePage.ResumeLayout(False)
        Me.Frame_ViborRotatePage.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame_UgolRotate As System.Windows.Forms.GroupBox
    Public WithEvents Option_UgolRotate90 As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolRotate180 As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolRotate270 As System.Windows.Forms.RadioButton
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Frame_ViborRotatePage As System.Windows.Forms.GroupBox
    Public WithEvents Option_ViborPage As System.Windows.Forms.RadioButton
    Public WithEvents Option_AllPage As System.Windows.Forms.RadioButton
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
    Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
    Public WithEvents Button_Stop As System.Windows.Forms.Button
    Friend WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Friend WithEvents TXT_ViborPage As System.Windows.Forms.Label
End Class
