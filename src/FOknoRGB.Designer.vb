<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoRGB
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents PictureTemp As System.Windows.Forms.PictureBox
    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FOknoRGB))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureTemp = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'FOknoRGB
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "ṂṖṐ"
        Me.ClientSize = New System.Drawing.Size(83, 91)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("FOknoRGB.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Visible = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "FOknoRGB"
        '
        'PictureTemp
        '
        Me.PictureTemp.BackColor = System.Drawing.SystemColors.Window
        Me.PictureTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PictureTemp.Size = New System.Drawing.Size(43, 47)
        Me.PictureTemp.Location = New System.Drawing.Point(10, 12)
        Me.PictureTemp.TabIndex = 0
        Me.PictureTemp.Dock = System.Windows.Forms.DockStyle.None
        Me.PictureTemp.CausesValidation = True
        Me.PictureTemp.Enabled = True
        Me.PictureTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictureTemp.TabStop = True
        Me.PictureTemp.Visible = True
        Me.PictureTemp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureTemp.Name = "PictureTemp"
        Me.Controls.Add(Me.PictureTemp)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
