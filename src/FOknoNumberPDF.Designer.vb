<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FOknoNumberPDF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoNumberPDF))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MnuFail = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOpenFail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuSaveFail = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSaveIscodniiFail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuSaveVse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuZakrit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuZakrytVse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuProverit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuZakrit2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuNastroiki = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuProfil = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuNovProf = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRedaktProf = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuProfilCombo = New System.Windows.Forms.ToolStripComboBox()
        Me.MnuVid = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuVidOkno = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuVlevieMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPomosch = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuNovosti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuProverObnovlenia = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOProgramme = New System.Windows.Forms.ToolStripMenuItem()
        Me.BitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.BtnOpenFail = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnSave = New System.Windows.Forms.ToolStripButton()
        Me.BtnSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnVniz = New System.Windows.Forms.ToolStripButton()
        Me.BtnVniz2 = New System.Windows.Forms.ToolStripButton()
        Me.BtnVverh = New System.Windows.Forms.ToolStripButton()
        Me.BtnVverh2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnMinus = New System.Windows.Forms.ToolStripButton()
        Me.BtnPlus = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnVlevo = New System.Windows.Forms.ToolStripButton()
        Me.BtnVpravo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnSample = New System.Windows.Forms.ToolStripButton()
        Me.PicVibranaya = New System.Windows.Forms.PictureBox()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.LblMestokarti = New System.Windows.Forms.ToolStripLabel()
        Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem("File")
        Me.MnuAddFile = New System.Windows.Forms.ToolStripMenuItem("Add files...")
        Me.MnuAddFolder = New System.Windows.Forms.ToolStripMenuItem("Add folder...")
        Me.MnuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuDelete = New System.Windows.Forms.ToolStripMenuItem("Delete selected rows")
        Me.MnuDeleteAll = New System.Windows.Forms.ToolStripMenuItem("Clear the list")
        Me.MnuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuExit = New System.Windows.Forms.ToolStripMenuItem("Exit")
        Me.MnuProfilAdd = New System.Windows.Forms.ToolStripMenuItem("Save as new profile...")
        Me.MnuProfilDelete = New System.Windows.Forms.ToolStripMenuItem("Delete the profile")
        Me.MnuAbout = New System.Windows.Forms.ToolStripMenuItem("About")
        Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAddFile, Me.MnuAddFolder, Me.MnuSeparator1, Me.MnuDelete, Me.MnuDeleteAll, Me.MnuSeparator2, Me.MnuExit})
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        DirectCast(Me.PicVibranaya, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.GripMargin = New System.Windows.Forms.Padding(2)
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile, Me.MnuNastroiki, Me.MnuPomosch, Me.BitToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Name = "MenuStrip"
        '
        'MnuFail
        '
        Me.MnuFail.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuOpenFail, Me.ToolStripMenuItem3, Me.MnuSaveFail, Me.MnuSaveIscodniiFail, Me.ToolStripMenuItem24, Me.MnuSaveVse, Me.ToolStripMenuItem22, Me.MnuZakrit, Me.MnuZakrytVse, Me.ToolStripMenuItem33, Me.MnuProverit, Me.ToolStripMenuItem26, Me.MnuZakrit2})
        Me.MnuFail.Name = "MnuFail"
        resources.ApplyResources(Me.MnuFail, "MnuFail")
        '
        'MnuOpenFail
        '
        Me.MnuOpenFail.Name = "MnuOpenFail"
        resources.ApplyResources(Me.MnuOpenFail, "MnuOpenFail")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'MnuSaveFail
        '
        Me.MnuSaveFail.Name = "MnuSaveFail"
        resources.ApplyResources(Me.MnuSaveFail, "MnuSaveFail")
        '
        'MnuSaveIscodniiFail
        '
        Me.MnuSaveIscodniiFail.Name = "MnuSaveIscodniiFail"
        resources.ApplyResources(Me.MnuSaveIscodniiFail, "MnuSaveIscodniiFail")
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        resources.ApplyResources(Me.ToolStripMenuItem24, "ToolStripMenuItem24")
        '
        'MnuSaveVse
        '
        Me.MnuSaveVse.Name = "MnuSaveVse"
        resources.ApplyResources(Me.MnuSaveVse, "MnuSaveVse")
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        resources.ApplyResources(Me.ToolStripMenuItem22, "ToolStripMenuItem22")
        '
        'MnuZakrit
        '
        Me.MnuZakrit.Name = "MnuZakrit"
        resources.ApplyResources(Me.MnuZakrit, "MnuZakrit")
        '
        'MnuZakrytVse
        '
        Me.MnuZakrytVse.Name = "MnuZakrytVse"
        resources.ApplyResources(Me.MnuZakrytVse, "MnuZakrytVse")
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        resources.ApplyResources(Me.ToolStripMenuItem33, "ToolStripMenuItem33")
        '
        'MnuProverit
        '
        Me.MnuProverit.Image = Global.NumberPDF.My.Resources.Resources.SPRAVKA
        Me.MnuProverit.Name = "MnuProverit"
        resources.ApplyResources(Me.MnuProverit, "MnuProverit")
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        resources.ApplyResources(Me.ToolStripMenuItem26, "ToolStripMenuItem26")
        '
        'MnuZakrit2
        '
        Me.MnuZakrit2.Image = Global.NumberPDF.My.Resources.Resources.EXIT
        Me.MnuZakrit2.Name = "MnuZakrit2"
        resources.ApplyResources(Me.MnuZakrit2, "MnuZakrit2")
        '
        'MnuNastroiki
        '
        Me.MnuNastroiki.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.MnuProfil, Me.ToolStripMenuItem21, Me.MnuProfilCombo})
        Me.MnuNastroiki.Name = "MnuNastroiki"
        resources.ApplyResources(Me.MnuNastroiki, "MnuNastroiki")
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        resources.ApplyResources(Me.ToolStripMenuItem12, "ToolStripMenuItem12")
        '
        'MnuProfil
        '
        Me.MnuProfil.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuProfilAdd, Me.MnuProfilDelete})
        resources.ApplyResources(Me.MnuProfil, "MnuProfil")
        Me.MnuProfil.Name = "MnuProfil"
        '
        'MnuNovProf
        '
        Me.MnuNovProf.Name = "MnuNovProf"
        resources.ApplyResources(Me.MnuNovProf, "MnuNovProf")
        '
        'MnuRedaktProf
        '
        Me.MnuRedaktProf.Name = "MnuRedaktProf"
        resources.ApplyResources(Me.MnuRedaktProf, "MnuRedaktProf")
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        resources.ApplyResources(Me.ToolStripMenuItem21, "ToolStripMenuItem21")
        '
        'MnuProfilCombo
        '
        Me.MnuProfilCombo.DropDownHeight = 300
        resources.ApplyResources(Me.MnuProfilCombo, "MnuProfilCombo")
        Me.MnuProfilCombo.Name = "MnuProfilCombo"
        '
        'MnuVid
        '
        Me.MnuVid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuVidOkno})
        Me.MnuVid.Name = "MnuVid"
        resources.ApplyResources(Me.MnuVid, "MnuVid")
        '
        'MnuVidOkno
        '
        Me.MnuVidOkno.Name = "MnuVidOkno"
        resources.ApplyResources(Me.MnuVidOkno, "MnuVidOkno")
        '
        'MnuVlevieMenu
        '
        Me.MnuVlevieMenu.Name = "MnuVlevieMenu"
        resources.ApplyResources(Me.MnuVlevieMenu, "MnuVlevieMenu")
        '
        'MnuPomosch
        '
        Me.MnuPomosch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAbout})
        Me.MnuPomosch.Name = "MnuPomosch"
        resources.ApplyResources(Me.MnuPomosch, "MnuPomosch")
        '
        'MnuHelp
        '
        Me.MnuHelp.Name = "MnuHelp"
        resources.ApplyResources(Me.MnuHelp, "MnuHelp")
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        resources.ApplyResources(Me.ToolStripMenuItem23, "ToolStripMenuItem23")
        '
        'MnuNovosti
        '
        Me.MnuNovosti.Name = "MnuNovosti"
        resources.ApplyResources(Me.MnuNovosti, "MnuNovosti")
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        resources.ApplyResources(Me.ToolStripMenuItem28, "ToolStripMenuItem28")
        '
        'MnuProverObnovlenia
        '
        Me.MnuProverObnovlenia.Name = "MnuProverObnovlenia"
        resources.ApplyResources(Me.MnuProverObnovlenia, "MnuProverObnovlenia")
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        resources.ApplyResources(Me.ToolStripMenuItem20, "ToolStripMenuItem20")
        '
        'MnuOProgramme
        '
        Me.MnuOProgramme.Name = "MnuOProgramme"
        resources.ApplyResources(Me.MnuOProgramme, "MnuOProgramme")
        '
        'BitToolStripMenuItem
        '
        Me.BitToolStripMenuItem.Name = "BitToolStripMenuItem"
        resources.ApplyResources(Me.BitToolStripMenuItem, "BitToolStripMenuItem")
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnOpenFail, Me.ToolStripButton1, Me.BtnSave, Me.BtnSaveAs, Me.ToolStripButton4, Me.BtnClose, Me.ToolStripButton10, Me.BtnVniz, Me.BtnVniz2, Me.BtnVverh, Me.BtnVverh2, Me.ToolStripButton11, Me.BtnMinus, Me.BtnPlus, Me.ToolStripButton13, Me.BtnVlevo, Me.BtnVpravo, Me.ToolStripButton5, Me.BtnSample, Me.ToolStripButton2, Me.LblMestokarti})
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Name = "ToolStrip"
        '
        'BtnOpenFail
        '
        Me.BtnOpenFail.Image = Global.NumberPDF.My.Resources.Resources.OPEN
        resources.ApplyResources(Me.BtnOpenFail, "BtnOpenFail")
        Me.BtnOpenFail.Name = "BtnOpenFail"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        '
        'BtnSave
        '
        Me.BtnSave.Image = Global.NumberPDF.My.Resources.Resources.SAVE
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.Name = "BtnSave"
        '
        'BtnSaveAs
        '
        Me.BtnSaveAs.Image = Global.NumberPDF.My.Resources.Resources.SAVE_AS
        resources.ApplyResources(Me.BtnSaveAs, "BtnSaveAs")
        Me.BtnSaveAs.Name = "BtnSaveAs"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        '
        'BtnClose
        '
        Me.BtnClose.Image = Global.NumberPDF.My.Resources.Resources.CLOSE
        resources.ApplyResources(Me.BtnClose, "BtnClose")
        Me.BtnClose.Name = "BtnClose"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Name = "ToolStripButton10"
        resources.ApplyResources(Me.ToolStripButton10, "ToolStripButton10")
        '
        'BtnVniz
        '
        Me.BtnVniz.Image = Global.NumberPDF.My.Resources.Resources.DOWN
        resources.ApplyResources(Me.BtnVniz, "BtnVniz")
        Me.BtnVniz.Name = "BtnVniz"
        '
        'BtnVniz2
        '
        Me.BtnVniz2.Image = Global.NumberPDF.My.Resources.Resources.DOWN
        resources.ApplyResources(Me.BtnVniz2, "BtnVniz2")
        Me.BtnVniz2.Name = "BtnVniz2"
        '
        'BtnVverh
        '
        Me.BtnVverh.Image = Global.NumberPDF.My.Resources.Resources.UP
        resources.ApplyResources(Me.BtnVverh, "BtnVverh")
        Me.BtnVverh.Name = "BtnVverh"
        '
        'BtnVverh2
        '
        Me.BtnVverh2.Image = Global.NumberPDF.My.Resources.Resources.UP
        resources.ApplyResources(Me.BtnVverh2, "BtnVverh2")
        Me.BtnVverh2.Name = "BtnVverh2"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Name = "ToolStripButton11"
        resources.ApplyResources(Me.ToolStripButton11, "ToolStripButton11")
        '
        'BtnMinus
        '
        Me.BtnMinus.Image = Global.NumberPDF.My.Resources.Resources.MINUS
        resources.ApplyResources(Me.BtnMinus, "BtnMinus")
        Me.BtnMinus.Name = "BtnMinus"
        '
        'BtnPlus
        '
        Me.BtnPlus.Image = Global.NumberPDF.My.Resources.Resources.PLUS
        resources.ApplyResources(Me.BtnPlus, "BtnPlus")
        Me.BtnPlus.Name = "BtnPlus"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Name = "ToolStripButton13"
        resources.ApplyResources(Me.ToolStripButton13, "ToolStripButton13")
        '
        'BtnVlevo
        '
        Me.BtnVlevo.Image = Global.NumberPDF.My.Resources.Resources.LEFT
        resources.ApplyResources(Me.BtnVlevo, "BtnVlevo")
        Me.BtnVlevo.Name = "BtnVlevo"
        '
        'BtnVpravo
        '
        Me.BtnVpravo.Image = Global.NumberPDF.My.Resources.Resources.RIGHT
        resources.ApplyResources(Me.BtnVpravo, "BtnVpravo")
        Me.BtnVpravo.Name = "BtnVpravo"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        '
        'BtnSample
        '
        Me.BtnSample.Image = Global.NumberPDF.My.Resources.Resources.OTOBRAZIT
        resources.ApplyResources(Me.BtnSample, "BtnSample")
        Me.BtnSample.Name = "BtnSample"
        '
        'PicVibranaya
        '
        Me.PicVibranaya.BackColor = System.Drawing.SystemColors.AppWorkspace
        resources.ApplyResources(Me.PicVibranaya, "PicVibranaya")
        Me.PicVibranaya.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicVibranaya.Name = "PicVibranaya"
        Me.PicVibranaya.TabStop = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        '
        'LblMestokarti
        '
        resources.ApplyResources(Me.LblMestokarti, "LblMestokarti")
        Me.LblMestokarti.Name = "LblMestokarti"
        '
        'FOknoNumberPDF
        '
        resources.ApplyResources(Me, "$this")
        '
        'Instrumenti, tablica failov, mesto sohranenia, soobshenia
        '
        Dim Instrumenti() As String = {"Number", "Rotate", "Merge", "Split", "Delete pages", "Export", "Layers", "Scale", "Settings"}
        Dim Knopki(8) As RadioButton
        For i As Integer = 0 To 8
            Knopki(i) = Polozhit(Of RadioButton)(Instrumenti(i), 6, 32 + i * 33, 104, 30)
            Knopki(i).Appearance = Appearance.Button
            Knopki(i).TextAlign = ContentAlignment.MiddleCenter
        Next
        Me.Button_Number = Knopki(0)
        Me.Button_Rotate = Knopki(1)
        Me.Button_Merge = Knopki(2)
        Me.Button_Split = Knopki(3)
        Me.Button_Delete = Knopki(4)
        Me.Button_Export = Knopki(5)
        Me.Button_Layer = Knopki(6)
        Me.Button_Scale = Knopki(7)
        Me.Button_Option = Knopki(8)
        Me.ThumboPDF = Polozhit(Of ThumboPDF)("", 6, 334, 104, 150)
        Me.PictureParent = Polozhit(Of Panel)("", 116, 32, 296, 490)
        Me.PictureParent.BorderStyle = BorderStyle.FixedSingle
        Me.Button_VibratFaili = Polozhit(Of Button)("Add files", 418, 30, 90, 26)
        Me.Button_DobavitPapku = Polozhit(Of Button)("Add folder", 512, 30, 90, 26)
        Me.Check_VlozeniiPapki = Polozhit(Of CheckBox)("With subfolders", 608, 32, 130, 22)
        Me.Button_DeleteStroka = Polozhit(Of Button)("Delete", 744, 30, 80, 26)
        Me.Button_DeleteAll = Polozhit(Of Button)("Clear", 828, 30, 86, 26)
        Me.Tablica = Polozhit(Of DataGridView)("", 418, 62, 440, 318)
        Me.Tablica.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Tablica.AllowUserToAddRows = False
        Me.Tablica.AllowDrop = True
        Me.Tablica.ReadOnly = True
        Me.Tablica.RowHeadersVisible = False
        Me.Tablica.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.Tablica.Columns.Add("StolbecNomer", "No.")
        Me.Tablica.Columns.Add("StolbecName", "File")
        Me.Tablica.Columns.Add("StolbecPageCount", "Pages")
        Me.Tablica.Columns.Add("StolbecFullPut", "Path")
        Me.Tablica.Columns.Add("StolbecTablFileDA", "")
        Me.Tablica.Columns(0).Width = 40
        Me.Tablica.Columns(1).Width = 150
        Me.Tablica.Columns(2).Width = 50
        Me.Tablica.Columns(3).Width = 400
        Me.Tablica.Columns(4).Visible = False
        Me.Button_FUpStroka = Polozhit(Of Button)("Top", 862, 62, 52, 26)
        Me.Button_UpStroka = Polozhit(Of Button)("Up", 862, 92, 52, 26)
        Me.Button_DownStroka = Polozhit(Of Button)("Down", 862, 122, 52, 26)
        Me.Button_FDownStroka = Polozhit(Of Button)("Bottom", 862, 152, 52, 26)
        For Each Knopka As Button In {Me.Button_FUpStroka, Me.Button_UpStroka, Me.Button_DownStroka, Me.Button_FDownStroka, Me.Button_DeleteAll}
            Knopka.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Next
        Me.Frame_Save = Polozhit(Of GroupBox)("Save", 418, 386, 496, 136)
        Me.Frame_Save.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Option_SaveVozle = Polozhit(Of RadioButton)("Next to the file", 10, 18, 230, 20, Me.Frame_Save)
        Me.Option_SaveVozle.Checked = True
        Me.Option_SaveZamenitFile = Polozhit(Of RadioButton)("Replace the file", 10, 40, 230, 20, Me.Frame_Save)
        Me.Option_SaveSubFolderNameFile = Polozhit(Of RadioButton)("Subfolder named after the file", 10, 62, 230, 20, Me.Frame_Save)
        Me.Option_SaveSubFolder = Polozhit(Of RadioButton)("Subfolder:", 250, 18, 96, 20, Me.Frame_Save)
        Me.Text_SubFolderSaveKuda = Polozhit(Of TextBox)("NumberPDF", 350, 17, 136, 20, Me.Frame_Save)
        Me.Option_SaveFolder = Polozhit(Of RadioButton)("Folder:", 10, 84, 80, 20, Me.Frame_Save)
        Me.Text_FolderSaveKuda = Polozhit(Of TextBox)("", 92, 83, 358, 20, Me.Frame_Save)
        Me.Button_ViborSaveKuda = Polozhit(Of Button)("...", 454, 82, 32, 22, Me.Frame_Save)
        Me.Check_OpenFolderPosle = Polozhit(Of CheckBox)("Open the folder afterwards", 10, 108, 300, 20, Me.Frame_Save)
        Me.Text_FolderSaveKuda.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Button_ViborSaveKuda.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.ProgressBar = Polozhit(Of ProgressBar)("", 614, 3, 300, 18)
        Me.ProgressBar.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.ProgressBar.Visible = False
        Me.Label1 = Polozhit(Of Label)("", 0, 0, 300, 18, Me.ProgressBar)
        Me.Label1.Dock = DockStyle.Fill
        Me.Label1.BackColor = Color.Transparent
        Me.Label1.TextAlign = ContentAlignment.MiddleCenter
        Me.MSG0001 = Soobshenie("New profile")
        Me.MSG0002 = Soobshenie("Name of the profile:")
        Me.MSG0003 = Soobshenie("No profile is chosen.")
        Me.MSG0004 = Soobshenie("Delete the chosen profile?")
        Me.MSG0005 = Soobshenie("A profile of this name exists. Replace it?")
        Me.MSG0006 = Soobshenie("A new version of the program is out.")
        Me.MSG0007 = Soobshenie("Open the download page?")
        Me.MSG0008 = Soobshenie("The program is up to date.")
        Me.MSG0009 = Soobshenie("Files")
        Me.MSG0010 = Soobshenie("Pages")
        Me.MSG0011 = Soobshenie("Saving...")
        Me.MSG0012 = Soobshenie("Stopped.")
        Me.MSG0013 = Soobshenie("The file list is empty.")
        Me.MSG0014 = Soobshenie("Choose a file in the list.")
        Me.MSG0015 = Soobshenie("The file can't be read.")
        Me.MSG0016 = Soobshenie("Choose a folder")
        Me.MSG0017 = Soobshenie("Choose files")
        Me.MSG0018 = Soobshenie("Numbering is done.")
        Me.MSG0019 = Soobshenie("Numbering is done. Open the folder?")
        Me.MSG0020 = Soobshenie("The job is stopped.")
        Me.MSG0021 = Soobshenie("The files are merged.")
        Me.MSG0022 = Soobshenie("The files are merged. Open the folder?")
        Me.MSG0023 = Soobshenie("The pages are rotated.")
        Me.MSG0024 = Soobshenie("The pages are rotated. Open the folder?")
        Me.MSG0025 = Soobshenie("The job is done.")
        Me.MSG0026 = Soobshenie("The job is done. Open the folder?")
        Me.MSG0027 = Soobshenie("The files are split.")
        Me.MSG0028 = Soobshenie("The files are split. Open the folder?")
        Me.MSG0029 = Soobshenie("The pages are exported.")
        Me.MSG0030 = Soobshenie("The pages are exported. Open the folder?")
        Me.MSG0031 = Soobshenie("The pages are scaled.")
        Me.MSG0032 = Soobshenie("The pages are scaled. Open the folder?")
        Me.MSGprochitano = Soobshenie("Read")
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicVibranaya)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FOknoNumberPDF"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        DirectCast(Me.PicVibranaya, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ' Element upravlenia s tekstom i mestom na forme (ili v Roditel)
    Private Function Polozhit(Of T As {Control, New})(ByVal Text As String, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer, Optional ByVal Roditel As Control = Nothing) As T
        Dim Element As New T
        Element.Text = Text
        Element.SetBounds(X, Y, W, H)
        If Roditel Is Nothing Then Controls.Add(Element) Else Roditel.Controls.Add(Element)
        Return Element
    End Function

    ' Skritaia nadpis' s tekstom soobshenia
    Private Function Soobshenie(ByVal Text As String) As Label
        Soobshenie = Polozhit(Of Label)(Text, 0, 0, 10, 10)
        Soobshenie.Visible = False
    End Function

    Public WithEvents MenuStrip As MenuStrip
    Public WithEvents MnuFail As ToolStripMenuItem
    Public WithEvents MnuOpenFail As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Public WithEvents MnuSaveFail As ToolStripMenuItem
    Public WithEvents MnuSaveIscodniiFail As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem24 As ToolStripSeparator
    Public WithEvents MnuSaveVse As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem22 As ToolStripSeparator
    Public WithEvents MnuZakrit As ToolStripMenuItem
    Public WithEvents MnuZakrytVse As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem33 As ToolStripSeparator
    Public WithEvents MnuProverit As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem26 As ToolStripSeparator
    Public WithEvents MnuZakrit2 As ToolStripMenuItem
    Public WithEvents MnuNastroiki As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem12 As ToolStripSeparator
    Public WithEvents MnuProfil As ToolStripMenuItem
    Public WithEvents MnuNovProf As ToolStripMenuItem
    Public WithEvents MnuRedaktProf As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem21 As ToolStripSeparator
    Public WithEvents MnuProfilCombo As ToolStripComboBox
    Public WithEvents MnuVid As ToolStripMenuItem
    Public WithEvents MnuVidOkno As ToolStripMenuItem
    Public WithEvents MnuVlevieMenu As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem13 As ToolStripSeparator
    Public WithEvents MnuPomosch As ToolStripMenuItem
    Public WithEvents MnuHelp As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem23 As ToolStripSeparator
    Public WithEvents MnuNovosti As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem28 As ToolStripSeparator
    Public WithEvents MnuProverObnovlenia As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem20 As ToolStripSeparator
    Public WithEvents MnuOProgramme As ToolStripMenuItem
    Public WithEvents BitToolStripMenuItem As ToolStripMenuItem
    Public WithEvents ToolStrip As ToolStrip
    Public WithEvents BtnOpenFail As ToolStripButton
    Public WithEvents ToolStripButton1 As ToolStripSeparator
    Public WithEvents BtnSave As ToolStripButton
    Public WithEvents BtnSaveAs As ToolStripButton
    Public WithEvents ToolStripButton4 As ToolStripSeparator
    Public WithEvents BtnClose As ToolStripButton
    Public WithEvents ToolStripButton10 As ToolStripSeparator
    Public WithEvents BtnVniz As ToolStripButton
    Public WithEvents BtnVniz2 As ToolStripButton
    Public WithEvents BtnVverh As ToolStripButton
    Public WithEvents BtnVverh2 As ToolStripButton
    Public WithEvents ToolStripButton11 As ToolStripSeparator
    Public WithEvents BtnMinus As ToolStripButton
    Public WithEvents BtnPlus As ToolStripButton
    Public WithEvents ToolStripButton13 As ToolStripSeparator
    Public WithEvents BtnVlevo As ToolStripButton
    Public WithEvents BtnVpravo As ToolStripButton
    Public WithEvents ToolStripButton5 As ToolStripSeparator
    Public WithEvents BtnSample As ToolStripButton
    Public WithEvents PicVibranaya As PictureBox
    Public WithEvents ToolStripButton2 As ToolStripSeparator
    Public WithEvents LblMestokarti As ToolStripLabel

    Public WithEvents MnuAbout As ToolStripMenuItem
    Public WithEvents MnuLang As ToolStripMenuItem
    Friend WithEvents MnuLangCombo As ToolStripComboBox
    Public WithEvents MnuExit As ToolStripMenuItem
    Public WithEvents Button_VibratFaili As Button
    Public WithEvents Button_DobavitPapku As Button
    Public WithEvents Button_DeleteAll As Button
    Public WithEvents Check_VlozeniiPapki As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents MSG0006 As Label
    Friend WithEvents MSG0007 As Label
    Friend WithEvents MSG0008 As Label
    Friend WithEvents MSG0009 As Label
    Friend WithEvents MSG0010 As Label
    Friend WithEvents MSG0013 As Label
    Friend WithEvents MSG0014 As Label
    Public WithEvents TXT_TablPageCount As Label
    Public WithEvents TXT_TablNomer As Label
    Public WithEvents TXT_TablPut As Label
    Public WithEvents TXT_TablName As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel0 As TableLayoutPanel
    Friend WithEvents PictureParent As Panel
    Public WithEvents MnuFile As ToolStripMenuItem
    Public WithEvents MnuAddFile As ToolStripMenuItem
    Public WithEvents MnuAddFolder As ToolStripMenuItem
    Public WithEvents MnuSeparator1 As ToolStripSeparator
    Public WithEvents MnuDelete As ToolStripMenuItem
    Public WithEvents MnuDeleteAll As ToolStripMenuItem
    Public WithEvents MnuSeparator2 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PictureThumbo As Panel
    Friend WithEvents Button_Number As RadioButton
    Friend WithEvents Button_Rotate As RadioButton
    Friend WithEvents Button_Merge As RadioButton
    Friend WithEvents Button_Split As RadioButton
    Friend WithEvents Button_Delete As RadioButton
    Friend WithEvents Button_Export As RadioButton
    Friend WithEvents Button_Layer As RadioButton
    Friend WithEvents Button_Scale As RadioButton
    Friend WithEvents Button_Option As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Public WithEvents Button_FDownStroka As Button
    Public WithEvents Button_FUpStroka As Button
    Public WithEvents Button_DownStroka As Button
    Public WithEvents Button_DeleteStroka As Button
    Public WithEvents Button_UpStroka As Button
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel

    Friend WithEvents MnuProfilAdd As ToolStripMenuItem
    Friend WithEvents MnuProfilDelete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents MnuSaveOknoPrint As ToolStripMenuItem
    Friend WithEvents MSG0002 As Label
    Friend WithEvents MSG0001 As Label
    Friend WithEvents MSG0005 As Label
    Friend WithEvents MSG0004 As Label
    Friend WithEvents MSG0003 As Label
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents Frame_Save As GroupBox
    Public WithEvents Option_SaveSubFolderNameFile As RadioButton
    Friend WithEvents Option_SaveZamenitFile As RadioButton
    Friend WithEvents Check_OpenFolderPosle As CheckBox
    Friend WithEvents Text_SubFolderSaveKuda As TextBox
    Friend WithEvents Option_SaveVozle As RadioButton
    Public WithEvents Option_SaveSubFolder As RadioButton
    Friend WithEvents Text_FolderSaveKuda As TextBox
    Public WithEvents Option_SaveFolder As RadioButton
    Public WithEvents Button_ViborSaveKuda As Button
    Friend WithEvents Tablica As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents MSG0015 As Label
    Friend WithEvents MSG0016 As Label
    Friend WithEvents MSG0017 As Label
    Friend WithEvents MSG0021 As Label
    Friend WithEvents MSG0023 As Label
    Friend WithEvents MSG0019 As Label
    Friend WithEvents MSG0025 As Label
    Friend WithEvents MSG0018 As Label
    Friend WithEvents MSG0022 As Label
    Friend WithEvents MSG0024 As Label
    Friend WithEvents MSG0020 As Label
    Friend WithEvents MSG0026 As Label
    Friend WithEvents MSG0012 As Label
    Friend WithEvents MSG0011 As Label
    Friend WithEvents ThumboPDF As ThumboPDF
    Public WithEvents Menu_Verh As MenuStrip
    Public WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Public WithEvents ToolStripSeparator2 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Public WithEvents ToolStripSeparator3 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Public WithEvents ToolStripSeparator6 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Public WithEvents ToolStripSeparator7 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Public WithEvents ToolStripSeparator8 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem18 As ToolStripMenuItem

    Friend WithEvents ToolStripComboBox1 As ToolStripComboBox
    Friend WithEvents ToolStripMenuItem19 As ToolStripMenuItem
    Friend WithEvents ToolStripComboBox2 As ToolStripComboBox
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents Label4 As Label
    Friend WithEvents MSG0027 As Label
    Friend WithEvents MSG0028 As Label
    Friend WithEvents MSG0029 As Label
    Friend WithEvents MSG0030 As Label
    Friend WithEvents MSG0031 As Label
    Friend WithEvents MSG0032 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents MSGprochitano As Label
End Class
