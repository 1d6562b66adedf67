<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FOknoParentNumber
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' False from construction until the constructor has finished building the controls. Nothing
	''' shown resets it, so it stays True for the rest of the form's life.
	''' </summary>
	Private UserFormInitialize As Boolean = False

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor, so breakpoints are needed
    ''' to stop inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The flag is set only after InitializeComponent returns, so it stays False while the
        ' designer code assigns initial control values. Those assignments can raise change events
        ' on the WithEvents fields, and this flag tells such setup apart from later user edits.
        ' Moving this line above InitializeComponent would erase that difference.
        UserFormInitialize = True
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, where
            ' managed objects may already be finalized. The container can be Nothing when the form
            ' has no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is always disposed, even when disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Check_OnlyPodlojka As CheckBox
    Friend WithEvents Line_RamkaNiz As Panel
    Friend WithEvents Check_Ramka As CheckBox
    Friend WithEvents Line_RamkaVerh As Panel
    Friend WithEvents Check_Podlojka As CheckBox
    Friend WithEvents Line_RamkaPravoe As Panel
    Friend WithEvents Line_RamkaLevoe As Panel
    Friend WithEvents Label_RamkaText As Label
    Friend WithEvents Text_RamkaDlina As TextBox
    Friend WithEvents Text_RamkaVisota As TextBox
    Friend WithEvents Check_RamkaLevoe As CheckBox
    Friend WithEvents Label_Podlojka As Label
    Friend WithEvents Check_RamkaPravoe As CheckBox
    Friend WithEvents Label_RamkaVisota As Label
    Friend WithEvents Check_RamkaVerh As CheckBox
    Friend WithEvents Label_RamkaDlina As Label
    Friend WithEvents Check_RamkaNiz As CheckBox
    Friend WithEvents Check_PodlojkaPoText As CheckBox

End Class
