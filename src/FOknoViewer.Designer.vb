<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOknoViewer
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

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoViewer))
        Me.ControlViewerPDF = New NumberPDF.ViewerPDF()
        Me.SuspendLayout()
        '
        'ControlViewerPDF
        '
        Me.ControlViewerPDF.Algoritm = Nothing
        Me.ControlViewerPDF.ControlStart = False
        resources.ApplyResources(Me.ControlViewerPDF, "ControlViewerPDF")
        Me.ControlViewerPDF.Name = "ControlViewerPDF"
        Me.ControlViewerPDF.NameFile = Nothing
        Me.ControlViewerPDF.PageCount = 0
        Me.ControlViewerPDF.PathFile = Nothing
        Me.ControlViewerPDF.Stranica = 0
        Me.ControlViewerPDF.Visible = True
        '
        'FOknoViewer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ControlViewerPDF)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinimizeBox = False
        Me.Name = "FOknoViewer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ControlViewerPDF As ViewerPDF
End Class
