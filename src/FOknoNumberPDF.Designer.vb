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
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        DirectCast(Me.PicVibranaya, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.GripMargin = New System.Windows.Forms.Padding(2)
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFail, Me.MnuNastroiki, Me.MnuVid, Me.MnuVlevieMenu, Me.MnuPomosch, Me.BitToolStripMenuItem})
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
        Me.MnuProfil.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuNovProf, Me.MnuRedaktProf})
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
        Me.MnuPomosch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuHelp, Me.ToolStripMenuItem23, Me.MnuNovosti, Me.ToolStripMenuItem28, Me.MnuProverObnovlenia, Me.ToolStripMenuItem20, Me.MnuOProgramme})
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
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicVibranaya)
        Me.Controls.Add(Me.ToolStrip)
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
