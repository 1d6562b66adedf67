<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoParentMerge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoParentMerge))
        Me.Button_Stop = New System.Windows.Forms.Button()
        Me.Button_Start = New System.Windows.Forms.Button()
        Me.Button_StartSaveAs = New System.Windows.Forms.Button()
        Me.Frame_ViborMergeFile = New System.Windows.Forms.GroupBox()
        Me.TXT_ViborPage = New System.Windows.Forms.Label()
        Me.Text_ViborPage = New System.Windows.Forms.TextBox()
        Me.Option_AllFile = New System.Windows.Forms.RadioButton()
        Me.Option_ViborFile = New System.Windows.Forms.RadioButton()
        Me.Frame_MergeSkorost = New System.Windows.Forms.GroupBox()
        Me.Option_AlgoritmFast = New System.Windows.Forms.RadioButton()
        Me.Option_AlgoritmStandart = New System.Windows.Forms.RadioButton()
        Me.Frame_ViborMergeFile.SuspendLayout()
        Me.Frame_MergeSkorost.SuspendLayout()
        Me.SuspendLayout()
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
        'Frame_ViborMergeFile
        '
        Me.Frame_ViborMergeFile.AccessibleDescription = Nothing
        Me.Frame_ViborMergeFile.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame_ViborMergeFile, "Frame_ViborMergeFile")
        Me.Frame_ViborMergeFile.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_ViborMergeFile.BackgroundImage = Nothing
        Me.Frame_ViborMergeFile.Controls.Add(Me.TXT_ViborPage)
        Me.Frame_ViborMergeFile.Controls.Add(Me.Text_ViborPage)
        Me.Frame_ViborMergeFile.Controls.Add(Me.Option_AllFile)
        Me.Frame_ViborMergeFile.Controls.Add(Me.Option_ViborFile)
        Me.Frame_ViborMergeFile.Font = Nothing
        Me.Frame_ViborMergeFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_ViborMergeFile.Name = "Frame_ViborMergeFile"
        Me.Frame_ViborMergeFile.TabStop = False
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
        'Option_AllFile
        '
        Me.Option_AllFile.AccessibleDescription = Nothing
        Me.Option_AllFile.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_AllFile, "Option_AllFile")
        Me.Option_AllFile.BackColor = System.Drawing.SystemColors.Control
        Me.Option_AllFile.BackgroundImage = Nothing
        Me.Option_AllFile.Checked = True
        Me.Option_AllFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_AllFile.Font = Nothing
        Me.Option_AllFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_AllFile.Name = "Option_AllFile"
        Me.Option_AllFile.TabStop = True
        Me.Option_AllFile.UseVisualStyleBackColor = False
        '
        'Option_ViborFile
        '
        Me.Option_ViborFile.AccessibleDescription = Nothing
        Me.Option_ViborFile.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_ViborFile, "Option_ViborFile")
        Me.Option_ViborFile.BackColor = System.Drawing.SystemColors.Control
        Me.Option_ViborFile.BackgroundImage = Nothing
        Me.Option_ViborFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_ViborFile.Font = Nothing
        Me.Option_ViborFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_ViborFile.Name = "Option_ViborFile"
        Me.Option_ViborFile.TabStop = True
        Me.Option_ViborFile.UseVisualStyleBackColor = False
        '
        'Frame_MergeSkorost
        '
        Me.Frame_MergeSkorost.AccessibleDescription = Nothing
        Me.Frame_MergeSkorost.AccessibleName = Nothing
        resources.ApplyResources(Me.Frame_MergeSkorost, "Frame_MergeSkorost")
        Me.Frame_MergeSkorost.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_MergeSkorost.BackgroundImage = Nothing
        Me.Frame_MergeSkorost.Controls.Add(Me.Option_AlgoritmFast)
        Me.Frame_MergeSkorost.Controls.Add(Me.Option_AlgoritmStandart)
        Me.Frame_MergeSkorost.Font = Nothing
        Me.Frame_MergeSkorost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_MergeSkorost.Name = "Frame_MergeSkorost"
        Me.Frame_MergeSkorost.TabStop = False
        '
        'Option_AlgoritmFast
        '
        Me.Option_AlgoritmFast.AccessibleDescription = Nothing
        Me.Option_AlgoritmFast.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_AlgoritmFast, "Option_AlgoritmFast")
        Me.Option_AlgoritmFast.BackColor = System.Drawing.SystemColors.Control
        Me.Option_AlgoritmFast.BackgroundImage = Nothing
        Me.Option_AlgoritmFast.Checked = True
        Me.Option_AlgoritmFast.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_AlgoritmFast.Font = Nothing
        Me.Option_AlgoritmFast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_AlgoritmFast.Name = "Option_AlgoritmFast"
        Me.Option_AlgoritmFast.TabStop = True
        Me.Option_AlgoritmFast.UseVisualStyleBackColor = False
        '
        'Option_AlgoritmStandart
        '
        Me.Option_AlgoritmStandart.AccessibleDescription = Nothing
        Me.Option_AlgoritmStandart.AccessibleName = Nothing
        resources.ApplyResources(Me.Option_AlgoritmStandart, "Option_AlgoritmStandart")
        Me.Option_AlgoritmStandart.BackColor = System.Drawing.SystemColors.Control
        Me.Option_AlgoritmStandart.BackgroundImage = Nothing
        Me.Option_AlgoritmStandart.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_AlgoritmStandart.Font = Nothing
        Me.Option_AlgoritmStandart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_AlgoritmStandart.Name = "Option_AlgoritmStandart"
        Me.Option_AlgoritmStandart.TabStop = True
        Me.Option_AlgoritmStandart.UseVisualStyleBackColor = False
        '
        'FOknoParentMerge
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Button_Stop)
        Me.Controls.Add(Me.Button_Start)
        Me.Controls.Add(Me.Button_StartSaveAs)
        Me.Controls.Add(Me.Frame_ViborMergeFile)
        Me.Controls.Add(Me.Frame_MergeSkorost)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = Nothing
        Me.Name = "FOknoParentMerge"
        Me.Frame_ViborMergeFile.ResumeLayout(False)
        Me.Frame_ViborMergeFile.PerformLayout()
        Me.Frame_MergeSkorost.ResumeLayout(False)
        Me.Frame_MergeSkorost.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Button_Stop As System.Windows.Forms.Button
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Frame_ViborMergeFile As System.Windows.Forms.GroupBox
    Friend WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Public WithEvents Option_AllFile As System.Windows.Forms.RadioButton
    Public WithEvents Option_ViborFile As System.Windows.Forms.RadioButton
    Public WithEvents Frame_MergeSkorost As System.Windows.Forms.GroupBox
    Public WithEvents Option_AlgoritmFast As System.Windows.Forms.RadioButton
    Public WithEvents Option_AlgoritmStandart As System.Windows.Forms.RadioButton
    Friend WithEvents TXT_ViborPage As System.Windows.Forms.Label
End Class
