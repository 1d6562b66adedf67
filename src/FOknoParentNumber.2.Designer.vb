Partial Class FOknoParentNumber
    Inherits System.Windows.Forms.Form


    Public WithEvents SSTabNomer As System.Windows.Forms.TabControl
    Public WithEvents SSTab1 As System.Windows.Forms.TabPage
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Option_FileActiv As System.Windows.Forms.RadioButton
    Public WithEvents Option_FileAll As System.Windows.Forms.RadioButton
    Public WithEvents Frame_Diapozon As System.Windows.Forms.GroupBox
    Public WithEvents Option_AllPage As System.Windows.Forms.RadioButton
    Public WithEvents Option_NeChetniePage As System.Windows.Forms.RadioButton
    Public WithEvents Option_ChetniePage As System.Windows.Forms.RadioButton
    Public WithEvents Button_StartSaveAs As System.Windows.Forms.Button
    Public WithEvents Button_Start As System.Windows.Forms.Button
    Public WithEvents Button_Stop As System.Windows.Forms.Button
    Public WithEvents Picture_Kartinka As System.Windows.Forms.Panel
    Public WithEvents Label_KartinkaNomer As System.Windows.Forms.Label
    Public WithEvents Image_Kartinka As System.Windows.Forms.PictureBox
    Public WithEvents Frame_Pozicia As System.Windows.Forms.GroupBox
    Public WithEvents Option_UgolCentrNiz As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolPravNiz As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolPravCentr As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolPravVerh As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolCentrVerh As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolLevVerh As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolLevCentr As System.Windows.Forms.RadioButton
    Public WithEvents Option_UgolLevNiz As System.Windows.Forms.RadioButton
    Public WithEvents Text_PoleLevoe As System.Windows.Forms.TextBox
    Public WithEvents Text_PolePravoe As System.Windows.Forms.TextBox
    Public WithEvents Text_PoleVerh As System.Windows.Forms.TextBox
    Public WithEvents Text_PoleNiz As System.Windows.Forms.TextBox
    Public WithEvents Combo_EdIzmerenia As System.Windows.Forms.ComboBox
    Public WithEvents Label_PoleLevoe As System.Windows.Forms.Label
    Public WithEvents Label_PolePravoe As System.Windows.Forms.Label
    Public WithEvents Label_PoleVerh As System.Windows.Forms.Label
    Public WithEvents Label_PoleNiz As System.Windows.Forms.Label
    Public WithEvents Label_EdIzmerenia As System.Windows.Forms.Label
    Public WithEvents Frame_NomerList As System.Windows.Forms.GroupBox
    Friend WithEvents Text_ViborPage As System.Windows.Forms.TextBox
    Friend WithEvents Text_SuffixText As System.Windows.Forms.TextBox
    Friend WithEvents Text_PrefixText As System.Windows.Forms.TextBox
    Public WithEvents Check_ViborPage As System.Windows.Forms.CheckBox
    Public WithEvents Text_ListStart As System.Windows.Forms.TextBox
    Public WithEvents Text_ListEnd As System.Windows.Forms.TextBox
    Public WithEvents Text_StartNomer As System.Windows.Forms.TextBox
    Public WithEvents Text_IntervalNomer As System.Windows.Forms.TextBox
    Public WithEvents Check_VsegoStranic As System.Windows.Forms.CheckBox
    Public WithEvents Option_StartVkazdomFile As System.Windows.Forms.RadioButton
    Public WithEvents Option_StartSkvoznoi As System.Windows.Forms.RadioButton
    Public WithEvents Check_VpisatNumberPage As System.Windows.Forms.CheckBox
    Public WithEvents Label_ListStart As System.Windows.Forms.Label
    Public WithEvents Label_ListEnd As System.Windows.Forms.Label
    Public WithEvents Label_StartNomer As System.Windows.Forms.Label
End Class
