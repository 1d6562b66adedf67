Imports StringEncryption

Partial Class FOknoParentNumber
	Inherits System.Windows.Forms.Form

#Region "Код, автоматически созданный конструктором форм Windows "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.SSTabNomer = New TabControl With {.Location = New Point(4, 4), .Size = New Size(300, 452)}
		Me.SSTab1 = New TabPage With {.Text = "Numbers"}
		Me.SSTab2 = New TabPage With {.Text = "Text"}
		Me.SSTab3 = New TabPage With {.Text = "Background"}
		'SSTab1: files, pages, position and margins, numbering
		Me.Frame1 = Grp("Files", 4, 2, 282, 40)
		Me.Option_FileAll = Opt("All files", 8, 16, True)
		Me.Option_FileActiv = Opt("Active file", 140, 16)
		Me.Frame_Diapozon = Grp("Pages", 4, 44, 282, 40)
		Me.Option_AllPage = Opt("All", 8, 16, True)
		Me.Option_NeChetniePage = Opt("Odd", 96, 16)
		Me.Option_ChetniePage = Opt("Even", 184, 16)
		Me.Frame_Pozicia = Grp("Position and margins", 4, 86, 282, 104)
		Me.Panel1 = New Panel With {.Location = New Point(8, 18), .Size = New Size(80, 80), .BorderStyle = BorderStyle.FixedSingle}
		Me.Option_UgolLevVerh = Opt("", 2, 2)
		Me.Option_UgolCentrVerh = Opt("", 30, 2)
		Me.Option_UgolPravVerh = Opt("", 58, 2)
		Me.Option_UgolLevCentr = Opt("", 2, 30)
		Me.Option_UgolPravCentr = Opt("", 58, 30)
		Me.Option_UgolLevNiz = Opt("", 2, 58)
		Me.Option_UgolCentrNiz = Opt("", 30, 58)
		Me.Option_UgolPravNiz = Opt("", 58, 58, True)
		Me.Label_PoleLevoe = Lbl("Left", 96, 20)
		Me.Text_PoleLevoe = Txt(140, 17, 44, "10")
		Me.Label_PolePravoe = Lbl("Right", 190, 20)
		Me.Text_PolePravoe = Txt(232, 17, 44, "10")
		Me.Label_PoleVerh = Lbl("Top", 96, 46)
		Me.Text_PoleVerh = Txt(140, 43, 44, "10")
		Me.Label_PoleNiz = Lbl("Bottom", 190, 46)
		Me.Text_PoleNiz = Txt(232, 43, 44, "10")
		Me.Label_EdIzmerenia = Lbl("Units", 96, 72)
		'Combo_EdIzmerenia: index 0 mm, 1 cm, 2 inch, 3 pt
		Me.Combo_EdIzmerenia = New ComboBox With {.Location = New Point(140, 69), .Width = 70, .DropDownStyle = ComboBoxStyle.DropDownList}
		Me.Combo_EdIzmerenia.Items.AddRange(New Object() {"mm", "cm", "inch", "pt"})
		Me.GroupBox1 = Grp("Place", 4, 192, 140, 62)
		Me.Option_TextPositionUgol = Opt("In the corner", 8, 16, True)
		Me.Option_TextPositionCentr = Opt("On the edge", 8, 38)
		Me.GroupBox2 = Grp("Alignment", 148, 192, 138, 62)
		Me.TableLayoutPanel1 = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 2}
		Me.Option_ViravTextAuto = Opt("Auto", 0, 0, True)
		Me.Option_ViravTextLeft = Opt("Left", 0, 0)
		Me.Option_ViravTextCentr = Opt("Centre", 0, 0)
		Me.Option_ViravTextRight = Opt("Right", 0, 0)
		Me.Frame_NomerList = Grp("Numbering", 4, 256, 282, 166)
		Me.Label_StartNomer = Lbl("Start at", 8, 20)
		Me.Text_StartNomer = Txt(80, 17, 50, "1")
		Me.Label_IntervalNomer = Lbl("Step", 150, 20)
		Me.Text_IntervalNomer = Txt(226, 17, 50, "1")
		Me.Label_ListStart = Lbl("From page", 8, 44)
		Me.Text_ListStart = Txt(80, 41, 50, "1")
		Me.Label_ListEnd = Lbl("To page", 150, 44)
		Me.Text_ListEnd = Txt(226, 41, 50, "")
		Me.Check_ViborPage = Chk("Only", 8, 66)
		Me.Text_ViborPage = Txt(80, 65, 120, "")
		Me.Label1 = Lbl("e.g. 1,3,5-7", 204, 68)
		Me.Label_PrefixText = Lbl("Prefix", 8, 92)
		Me.Text_PrefixText = Txt(80, 89, 60, "")
		Me.Label_SuffixText = Lbl("Suffix", 150, 92)
		Me.Text_SuffixText = Txt(226, 89, 50, "")
		Me.Check_VpisatNumberPage = Chk("Page number", 8, 114, True)
		Me.Check_VsegoStranic = Chk("Total pages", 150, 114)
		Me.Option_StartVkazdomFile = Opt("Restart in each file", 8, 138, True)
		Me.Option_StartSkvoznoi = Opt("Through all files", 150, 138)
		'SSTab2: text
		Me.Frame_SvoistvoText = Grp("Text", 4, 2, 282, 196)
		Me.Label_Shrift = Lbl("Font", 8, 20)
		Me.Combo_Shrift = New ComboBox With {.Location = New Point(80, 17), .Width = 196}
		Me.Label_TextRazmer = Lbl("Size", 8, 46)
		Me.Combo_TextRazmer = New ComboBox With {.Location = New Point(80, 43), .Width = 56}
		Me.Combo_TextRazmer.Items.AddRange(New Object() {"6", "7", "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
		Me.Combo_TextRazmer.Text = "12"
		Me.Label_TextPovorot = Lbl("Rotation", 150, 46)
		Me.Combo_TextPovorot = New ComboBox With {.Location = New Point(220, 43), .Width = 56}
		Me.Combo_TextPovorot.Items.AddRange(New Object() {"0", "45", "90", "180", "270"})
		Me.Combo_TextPovorot.Text = "0"
		Me.Label_TextStil = Lbl("Style", 8, 72)
		Me.Check_TextJirnii = Chk("Bold", 80, 70)
		Me.Check_TextKursiv = Chk("Italic", 150, 70)
		Me.Label_TextCvet = Lbl("Colour", 8, 98)
		Me.Picture_TextColor = New PictureBox With {.Location = New Point(80, 94), .Size = New Size(40, 22), .BackColor = Color.Black, .BorderStyle = BorderStyle.Fixed3D}
		Me.Label_Prozrachnost = Lbl("Transparency", 8, 128)
		Me.Slider_Prozrachnost = New TrackBar With {.Location = New Point(80, 122), .Size = New Size(150, 45), .Maximum = 100, .TickFrequency = 10}
		Me.Label_ProzrachnostProcent = Lbl("%", 236, 128)
		Me.Label23 = Lbl("0", 84, 170)
		Me.Label24 = Lbl("100", 208, 170)
		Me.Frame_TipCifra = Grp("Numerals", 4, 202, 282, 44)
		Me.Option_TipTextArabic = Opt("1, 2, 3", 8, 18, True)
		Me.Option_TipTextRim = Opt("I, II, III", 96, 18)
		Me.Option_TipTextBukva = Opt("A, B, C", 190, 18)
		Me.Frame2 = Grp("Font in the file", 4, 250, 282, 70)
		Me.Check_TextVnedrit = Chk("Embed the font", 8, 18, True)
		'Combo_CodirovkaText: index 4 Western (start-up default), 5 Cyrillic (start-up default in Russian)
		Me.Check_CodirovkaText = Chk("Encoding", 8, 44)
		Me.Check_CodirovkaText.Enabled = False
		Me.Combo_CodirovkaText = New ComboBox With {.Location = New Point(100, 41), .Width = 176, .DropDownStyle = ComboBoxStyle.DropDownList, .Enabled = False}
		Me.Combo_CodirovkaText.Items.AddRange(New Object() {"Standard", "Symbol", "Central European", "Greek", "Western", "Cyrillic", "Turkish", "Baltic"})
		Me.Frame_Simetria = Grp("Mirror", 4, 324, 282, 50)
		Me.Check_Simetria = Chk("Mirror the position on even pages", 8, 20)
		Me.Picture3 = New PictureBox With {.Location = New Point(244, 14), .Size = New Size(30, 30)}
		'SSTab3: background and frame (the rest of these controls is set up in InitializeComponentPodlojkaRamka)
		Me.Frame_PodlojkaRamka = Grp("Background and frame", 4, 2, 282, 330)
		Me.Check_Podlojka = Chk("Background", 8, 18)
		Me.Label_PodlojkaCvet = Lbl("Colour", 150, 20)
		Me.Picture_PodlojkaColor = New PictureBox With {.Location = New Point(200, 16), .Size = New Size(40, 22)}
		Me.Check_PodlojkaPoText = Chk("Fit to the text", 8, 40)
		Me.Check_OnlyPodlojka = Chk("Background only, no text", 8, 62)
		Me.Check_PodlojkaUchetVisotaBukvi = Chk("Allow for the letter height", 8, 84)
		Me.Check_Ramka = Chk("Frame", 8, 112)
		Me.Label_RamkaCvet = Lbl("Colour", 150, 114)
		Me.Picture_RamkaColor = New PictureBox With {.Location = New Point(200, 110), .Size = New Size(40, 22)}
		Me.Label_RamkaTolshina = Lbl("Line width", 8, 140)
		Me.Combo_RamkaTolshina = New ComboBox With {.Location = New Point(100, 137), .Width = 60, .DropDownStyle = ComboBoxStyle.DropDownList}
		Me.Check_RamkaLevoe = Chk("Left", 8, 164)
		Me.Check_RamkaPravoe = Chk("Right", 76, 164)
		Me.Check_RamkaVerh = Chk("Top", 144, 164)
		Me.Check_RamkaNiz = Chk("Bottom", 212, 164)
		Me.Label_RamkaDlina = Lbl("Width", 8, 194)
		Me.Text_RamkaDlina = Txt(80, 191, 50, "20")
		Me.Label_RamkaVisota = Lbl("Height", 150, 194)
		Me.Text_RamkaVisota = Txt(216, 191, 50, "10")
		Me.Line_RamkaVerh = New Panel With {.Location = New Point(60, 230), .Size = New Size(160, 2)}
		Me.Line_RamkaNiz = New Panel With {.Location = New Point(60, 288), .Size = New Size(160, 2)}
		Me.Line_RamkaLevoe = New Panel With {.Location = New Point(60, 230), .Size = New Size(2, 60)}
		Me.Line_RamkaPravoe = New Panel With {.Location = New Point(218, 230), .Size = New Size(2, 60)}
		Me.Label_RamkaText = New Label With {.Text = "1", .Location = New Point(62, 232), .Size = New Size(156, 56), .TextAlign = ContentAlignment.MiddleCenter}
		Me.Label_Podlojka = New Label With {.Location = New Point(60, 230), .Size = New Size(160, 60)}
		'preview and buttons
		Me.Picture_Kartinka = New Panel With {.Location = New Point(310, 26), .Size = New Size(220, 300)}
		Me.Image_Kartinka = New PictureBox With {.Location = New Point(20, 20), .Size = New Size(180, 260)}
		Me.Shape_KartinkaPole = New PictureBox With {.Location = New Point(40, 40), .Size = New Size(140, 220), .BorderStyle = BorderStyle.FixedSingle}
		Me.Label_KartinkaNomer = New Label With {.Text = "1", .AutoSize = True}
		Me.Button_Preview = New Button With {.Text = "Preview", .Location = New Point(310, 332), .Size = New Size(220, 26)}
		Me.Button_Start = New Button With {.Text = "Save", .Location = New Point(310, 364), .Size = New Size(70, 26)}
		Me.Button_StartSaveAs = New Button With {.Text = "Save as...", .Location = New Point(384, 364), .Size = New Size(76, 26)}
		Me.Button_Stop = New Button With {.Text = "Stop", .Location = New Point(464, 364), .Size = New Size(66, 26)}
		For Each C As Control In New Control() {SSTabNomer, SSTab1, GroupBox2, TableLayoutPanel1, GroupBox1, Frame1, Frame_Diapozon, Frame_Pozicia, Panel1, Frame_NomerList, SSTab2, Frame_SvoistvoText, Frame_Simetria, Frame2, Frame_TipCifra, SSTab3, Frame_PodlojkaRamka, Picture_Kartinka, Me}
			C.SuspendLayout()
		Next
		For Each C As System.ComponentModel.ISupportInitialize In New Object() {Picture_TextColor, Slider_Prozrachnost, Picture3, Picture_RamkaColor, Picture_PodlojkaColor, Shape_KartinkaPole, Image_Kartinka}
			C.BeginInit()
		Next
		Me.SSTabNomer.Controls.AddRange(New Control() {SSTab1, SSTab2, SSTab3})
		Me.SSTab1.Controls.AddRange(New Control() {Frame1, Frame_Diapozon, Frame_Pozicia, GroupBox1, GroupBox2, Frame_NomerList})
		Me.Frame1.Controls.AddRange(New Control() {Option_FileAll, Option_FileActiv})
		Me.Frame_Diapozon.Controls.AddRange(New Control() {Option_AllPage, Option_NeChetniePage, Option_ChetniePage})
		Me.Panel1.Controls.AddRange(New Control() {Option_UgolLevVerh, Option_UgolCentrVerh, Option_UgolPravVerh, Option_UgolLevCentr, Option_UgolPravCentr, Option_UgolLevNiz, Option_UgolCentrNiz, Option_UgolPravNiz})
		Me.Frame_Pozicia.Controls.AddRange(New Control() {Panel1, Label_PoleLevoe, Text_PoleLevoe, Label_PolePravoe, Text_PolePravoe, Label_PoleVerh, Text_PoleVerh, Label_PoleNiz, Text_PoleNiz, Label_EdIzmerenia, Combo_EdIzmerenia})
		Me.GroupBox1.Controls.AddRange(New Control() {Option_TextPositionUgol, Option_TextPositionCentr})
		Me.TableLayoutPanel1.Controls.AddRange(New Control() {Option_ViravTextAuto, Option_ViravTextLeft, Option_ViravTextCentr, Option_ViravTextRight})
		Me.GroupBox2.Controls.Add(TableLayoutPanel1)
		Me.Frame_NomerList.Controls.AddRange(New Control() {Label_StartNomer, Text_StartNomer, Label_IntervalNomer, Text_IntervalNomer, Label_ListStart, Text_ListStart, Label_ListEnd, Text_ListEnd, Check_ViborPage, Text_ViborPage, Label1, Label_PrefixText, Text_PrefixText, Label_SuffixText, Text_SuffixText, Check_VpisatNumberPage, Check_VsegoStranic, Option_StartVkazdomFile, Option_StartSkvoznoi})
		Me.SSTab2.Controls.AddRange(New Control() {Frame_SvoistvoText, Frame_TipCifra, Frame2, Frame_Simetria})
		Me.Frame_SvoistvoText.Controls.AddRange(New Control() {Label_Shrift, Combo_Shrift, Label_TextRazmer, Combo_TextRazmer, Label_TextPovorot, Combo_TextPovorot, Label_TextStil, Check_TextJirnii, Check_TextKursiv, Label_TextCvet, Picture_TextColor, Label_Prozrachnost, Slider_Prozrachnost, Label_ProzrachnostProcent, Label23, Label24})
		Me.Frame_TipCifra.Controls.AddRange(New Control() {Option_TipTextArabic, Option_TipTextRim, Option_TipTextBukva})
		Me.Frame2.Controls.AddRange(New Control() {Check_TextVnedrit, Check_CodirovkaText, Combo_CodirovkaText})
		Me.Frame_Simetria.Controls.AddRange(New Control() {Check_Simetria, Picture3})
		Me.SSTab3.Controls.Add(Frame_PodlojkaRamka)
		Me.Frame_PodlojkaRamka.Controls.AddRange(New Control() {Check_Podlojka, Label_PodlojkaCvet, Picture_PodlojkaColor, Check_PodlojkaPoText, Check_OnlyPodlojka, Check_PodlojkaUchetVisotaBukvi, Check_Ramka, Label_RamkaCvet, Picture_RamkaColor, Label_RamkaTolshina, Combo_RamkaTolshina, Check_RamkaLevoe, Check_RamkaPravoe, Check_RamkaVerh, Check_RamkaNiz, Label_RamkaDlina, Text_RamkaDlina, Label_RamkaVisota, Text_RamkaVisota, Line_RamkaVerh, Line_RamkaNiz, Line_RamkaLevoe, Line_RamkaPravoe, Label_RamkaText, Label_Podlojka})
		Me.Controls.AddRange(New Control() {Button_Start, Button_StartSaveAs, Button_Stop})
		Me.ClientSize = New Size(536, 460)
		InitializeComponentPodlojkaRamka()
	End Sub

	Private Shared Function Grp(T As String, X As Integer, Y As Integer, W As Integer, H As Integer) As GroupBox
		Return New GroupBox With {.Text = T, .Location = New Point(X, Y), .Size = New Size(W, H)}
	End Function
	Private Shared Function Opt(T As String, X As Integer, Y As Integer, Optional Checked As Boolean = False) As RadioButton
		'explicit width: Mono's AutoSize keeps the default width, which hides the neighbour to the right
		Return New RadioButton With {.Text = T, .Location = New Point(X, Y), .Size = New Size(TextRenderer.MeasureText(T, Control.DefaultFont).Width + 22, 20), .Checked = Checked}
	End Function
	Private Shared Function Chk(T As String, X As Integer, Y As Integer, Optional Checked As Boolean = False) As CheckBox
		Return New CheckBox With {.Text = T, .Location = New Point(X, Y), .AutoSize = True, .Checked = Checked}
	End Function
	Private Shared Function Lbl(T As String, X As Integer, Y As Integer) As Label
		Return New Label With {.Text = T, .Location = New Point(X, Y), .AutoSize = True}
	End Function
	Private Shared Function Txt(X As Integer, Y As Integer, W As Integer, T As String) As TextBox
		Return New TextBox With {.Location = New Point(X, Y), .Width = W, .Text = T}
	End Function

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPodlojkaRamka()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOknoParentNumber))
		'NOTE: PROPERTY ARRAY, NOT CONTROL ARRAY
		Me.Combo_RamkaTolshina.Items.AddRange(New Object() {resources.GetString(StringHolder.GetString(1604, 1879088777, "")), resources.GetString(StringHolder.GetString(1605, 1879088829, "霼韯韬韠韬韛韗韧韪韣韨韞韤韠韾韦韦韾韰鞼韚韠韰韻韤鞩")), resources.GetString(StringHolder.GetString(1606, 1879088883, "")), resources.GetString(StringHolder.GetString(1607, 1879088937, "")), resources.GetString(StringHolder.GetString(1608, 1879088991, "")), resources.GetString(StringHolder.GetString(1609, 1879089045, "")), resources.GetString(StringHolder.GetString(1610, 1879089099, "")), resources.GetString(StringHolder.GetString(1611, 1879089153, "")), resources.GetString(StringHolder.GetString(1612, 1879089207, "")), resources.GetString(StringHolder.GetString(1613, 1879089261, "⑃⑮⑯②⑫" & ChrW(&H245A) & ChrW(&H2454) & "⑦⑥③⑫" & ChrW(&H245F) & "④②⑽⑧⑹⑿⑳" & ChrW(&H243D) & ChrW(&H245D) & "②⑳⑺⑫␠")), resources.GetString(StringHolder.GetString(1614, 1879089315, "")), resources.GetString(StringHolder.GetString(1615, 1879089371, "")), resources.GetString(StringHolder.GetString(1616, 1879089427, "")), resources.GetString(StringHolder.GetString(1617, 1879089483, "")), resources.GetString(StringHolder.GetString(1618, 1879089539, "")), resources.GetString(StringHolder.GetString(1619, 1879089595, "")), resources.GetString(StringHolder.GetString(1620, 1879089651, "")), resources.GetString(StringHolder.GetString(1621, 1879089707, "")), resources.GetString(StringHolder.GetString(1622, 1879089763, "悺悕悖悞悒悡悭慡慬慩慢慐慪慪慴慠慠慤慪愢慄慺慪慽慢愣愫")), resources.GetString(StringHolder.GetString(1623, 1879089819, "")), resources.GetString(StringHolder.GetString(1624, 1879089875, "")), resources.GetString(StringHolder.GetString(1625, 1879089931, "騶騙騚騚騖騥騩騝騐騕騞體髮髮髰髬髬髨髦骦髀髾髮髡髾骼骾")), resources.GetString(StringHolder.GetString(1626, 1879089987, "")), resources.GetString(StringHolder.GetString(1627, 1879090043, "")), resources.GetString(StringHolder.GetString(1628, 1879090099, "焸焓焐焜焐營燓燣燮燯燤燒燨燤燺燢燢燢燬熠燆燤燴燿燠熦熡")), resources.GetString(StringHolder.GetString(1629, 1879090155, "")), resources.GetString(StringHolder.GetString(1630, 1879090211, "")), resources.GetString(StringHolder.GetString(1631, 1879090267, "ḔḷḴḸḴḃḏḿḲḋḀḶḌḈḖḎḎḆḈṄḢḘḈḃḜṂṆ")), resources.GetString(StringHolder.GetString(1632, 1879090323, "鈰鈛鈘鈔鈘鈧鈫鈛鈖鈗鈜鈪鈐鋬鋲鋪鋪鋪鋤銨鋎鋼鋬鋧鋸銾銵")), resources.GetString(StringHolder.GetString(1633, 1879090379, "┳┞┟┑┛┪┤┖┕┒┛┯┓┑┍┗◩◯◣▭◍◱◣◪◻▻△")), resources.GetString(StringHolder.GetString(1634, 1879090435, "")), resources.GetString(StringHolder.GetString(1635, 1879090491, "")), resources.GetString(StringHolder.GetString(1636, 1879090547, "")), resources.GetString(StringHolder.GetString(1637, 1879090603, "へこぐぜぐ〟〓〣〮〯〤〒〨〤〺〢〢〢〬だ〆〤〴〿〠でて")), resources.GetString(StringHolder.GetString(1638, 1879090659, "")), resources.GetString(StringHolder.GetString(1639, 1879090715, "")), resources.GetString(StringHolder.GetString(1640, 1879090771, "")), resources.GetString(StringHolder.GetString(1641, 1879090827, "")), resources.GetString(StringHolder.GetString(1642, 1879090883, "")), resources.GetString(StringHolder.GetString(1643, 1879090939, "")), resources.GetString(StringHolder.GetString(1644, 1879090995, "")), resources.GetString(StringHolder.GetString(1645, 1879091051, "宩宄宁宏宁宰客宐実官宕审宙宛宋宑宓宕宝寓宷宋履屬山尷尵")), resources.GetString(StringHolder.GetString(1646, 1879091107, "ቻቖ" & ChrW(&H1257) & ChrW(&H1259) & "ቓቢቬ" & ChrW(&H125E) & "ርሪሣሗራሩስሯሡሧራብህሹራሢሣብበ")), resources.GetString(StringHolder.GetString(1647, 1879091163, "")), resources.GetString(StringHolder.GetString(1648, 1879091219, "侽侐偭偣偭停偖偤偫偬偩偝健偧偿健偧偡偱倿偛偧偱偸健倣倬")), resources.GetString(StringHolder.GetString(1649, 1879091275, "㉋㉦㉧㉩㉣㉒㉜㉮㉽㉺㉳㉇㉻㉹㉥㉿㉱㉷㉻㈵㉕㉩㉻㉲㉓㈕㈗")), resources.GetString(StringHolder.GetString(1650, 1879091331, "")), resources.GetString(StringHolder.GetString(1651, 1879091387, "")), resources.GetString(StringHolder.GetString(1652, 1879091443, "")), resources.GetString(StringHolder.GetString(1653, 1879091499, "")), resources.GetString(StringHolder.GetString(1654, 1879091555, "ฎมยา" & ChrW(&HE3E) & "ญกีุ" & ChrW(&HE3D) & "ึฌึึศิิะ" & ChrW(&HE3E) & "๎ศถฆฉถ๓๗")), resources.GetString(StringHolder.GetString(1655, 1879091611, "")), resources.GetString(StringHolder.GetString(1656, 1879091667, "莩莄莁莏莁莰莢莐莟莘莕莡莙莛莋莑莓莕莝菓获莋葥葬葱萶萶")), resources.GetString(StringHolder.GetString(1657, 1879091723, "")), resources.GetString(StringHolder.GetString(1658, 1879091779, "")), resources.GetString(StringHolder.GetString(1659, 1879091835, "昰昛昘昔昘昧昫昛昖昗昜昪昐曬曲曪曪曪曤暨曎曼曬曧書暹暸")), resources.GetString(StringHolder.GetString(1660, 1879091891, "")), resources.GetString(StringHolder.GetString(1661, 1879091947, "ﵓﵾﵿﵱﵻ﵊﵄ﵶﵵﵲﵻ﵏ﵳﵱﵭﵷ﵉﵏﵃ﴍﵭﵑ﵃﵊ﵛﴜﴝ")), resources.GetString(StringHolder.GetString(1662, 1879092003, "")), resources.GetString(StringHolder.GetString(1663, 1879092059, "")), resources.GetString(StringHolder.GetString(1664, 1879092115, "ኯኂኃኍኟኮአኒኙኞኗኣኗን" & ChrW(&H1289) & "ናንናኟዑፉ፵፧፮፷ጳጶ")), resources.GetString(StringHolder.GetString(1665, 1879092171, "")), resources.GetString(StringHolder.GetString(1666, 1879092227, "♓♾♿♱♻♊♄♶♵♲♻♏♳♱♭♷♉♏♃☍♭♑♃♊♛☟☘")), resources.GetString(StringHolder.GetString(1667, 1879092283, "")), resources.GetString(StringHolder.GetString(1668, 1879092339, "帰帛帘帔帘帧師帛帖帗帜帪帐廬廲廪廪廪廤庨廎廼廬廧廸庺庹")), resources.GetString(StringHolder.GetString(1669, 1879092395, "")), resources.GetString(StringHolder.GetString(1670, 1879092451, "蜭蜀蜝蜓蜝蜬蜦蜔蜛蜜蜙蜭蜕蜗蜏蜕蜗蜑蟡螯蟋蟷蟡蟨蟵螱螾")), resources.GetString(StringHolder.GetString(1671, 1879092507, "єѷѴѸѴуяѿѲырѶьшіююцшЄѢјшуќІІ")), resources.GetString(StringHolder.GetString(1672, 1879092563, "�" & ChrW(&HFFD0) & "ﾭﾣﾭﾜﾖﾤﾫﾬﾩﾝﾥﾧ" & ChrW(&HFFBF) & "ﾥﾧﾡﾱ" & ChrW(&HFFFF) & "ﾛﾧﾱﾸﾥ￡￠")), resources.GetString(StringHolder.GetString(1673, 1879092619, "")), resources.GetString(StringHolder.GetString(1674, 1879092675, ChrW(&HFE0D) & "︠︽︳︽" & ChrW(&HFE0C) & ChrW(&HFE06) & "︴︻︼︹" & ChrW(&HFE0D) & "︵︷︯︵︷︱" & ChrW(&HFE01) & "﹏︫︗" & ChrW(&HFE01) & ChrW(&HFE08) & "︕﹐﹘")), resources.GetString(StringHolder.GetString(1675, 1879092731, "ឡឌញជញីឺឈជកឍឹខឃឃយលឝផ៛ឿឃឝបញ៌៍")), resources.GetString(StringHolder.GetString(1676, 1879092787, "")), resources.GetString(StringHolder.GetString(1677, 1879092843, "")), resources.GetString(StringHolder.GetString(1678, 1879092899, "")), resources.GetString(StringHolder.GetString(1679, 1879092955, "ϳϞϟϑϛϪϤϖϕϒϛϯϓϑύϗΩίΣϭ" & ChrW(&H38D) & "αΣΪλϾϿ")), resources.GetString(StringHolder.GetString(1680, 1879093011, "")), resources.GetString(StringHolder.GetString(1681, 1879093067, "ᅂᅭᅮᅦᅪᅙᅕᅩᅤᅡᅪᅘᅢᅢᅼᅸᅸᅼᅲᄺᅜᅢᅲᅵᅪᄭᄬ")), resources.GetString(StringHolder.GetString(1682, 1879093123, "")), resources.GetString(StringHolder.GetString(1683, 1879093179, "")), resources.GetString(StringHolder.GetString(1684, 1879093235, "")), resources.GetString(StringHolder.GetString(1685, 1879093291, "")), resources.GetString(StringHolder.GetString(1686, 1879093347, "⛚⛵⛶⛾⛲⛁⛍⛁⛌⛉⛂⛰⛊⛊⛔⛀⛀⛄⛊⚂⛤⛚⛊⛝⛂⚊⚁")), resources.GetString(StringHolder.GetString(1687, 1879093403, "")), resources.GetString(StringHolder.GetString(1688, 1879093459, "")), resources.GetString(StringHolder.GetString(1689, 1879093515, "")), resources.GetString(StringHolder.GetString(1690, 1879093571, "")), resources.GetString(StringHolder.GetString(1691, 1879093627, "")), resources.GetString(StringHolder.GetString(1692, 1879093683, "")), resources.GetString(StringHolder.GetString(1693, 1879093739, "˕˸˵˻˵˄ˎ˼˳˴ˁ˵ˍˏ˗ˍˏˉˉʇˣ˟ˉˀ˝ʗʉ")), resources.GetString(StringHolder.GetString(1694, 1879093795, "ᷥ᷈᷅᷋᷅ᷴ᷾᷌᷃᷄᷑ᷥᷝᷟ᷇ᷝᷟᷙᷙᶗ᷐᷏ᷳᷙ᷍ᶆᷰ")), resources.GetString(StringHolder.GetString(1695, 1879093851, "")), resources.GetString(StringHolder.GetString(1696, 1879093907, "")), resources.GetString(StringHolder.GetString(1697, 1879093963, "")), resources.GetString(StringHolder.GetString(1698, 1879094019, "")), resources.GetString(StringHolder.GetString(1699, 1879094075, "")), resources.GetString(StringHolder.GetString(1700, 1879094131, "")), resources.GetString(StringHolder.GetString(1701, 1879094187, "")), resources.GetString(StringHolder.GetString(1702, 1879094243, "")), resources.GetString(StringHolder.GetString(1703, 1879094299, ""))})
		Me.Combo_RamkaTolshina.Name = StringHolder.GetString(1704, 1879088733, "")
		Me.Combo_RamkaTolshina.ValueMember = StringHolder.GetString(1705, 1879088773, "䢼")
		Me.Check_PodlojkaUchetVisotaBukvi.AccessibleDescription = Nothing
		Me.Check_PodlojkaUchetVisotaBukvi.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_PodlojkaUchetVisotaBukvi, StringHolder.GetString(1706, 1879094355, ""))
		Me.Check_PodlojkaUchetVisotaBukvi.BackColor = System.Drawing.SystemColors.Control
		Me.Check_PodlojkaUchetVisotaBukvi.BackgroundImage = Nothing
		Me.Check_PodlojkaUchetVisotaBukvi.Checked = True
		Me.Check_PodlojkaUchetVisotaBukvi.CheckState = System.Windows.Forms.CheckState.Checked
		Me.Check_PodlojkaUchetVisotaBukvi.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_PodlojkaUchetVisotaBukvi.Font = Nothing
		Me.Check_PodlojkaUchetVisotaBukvi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_PodlojkaUchetVisotaBukvi.Name = StringHolder.GetString(1707, 1879094355, "")
		Me.Check_PodlojkaUchetVisotaBukvi.UseVisualStyleBackColor = False
		Me.Label_RamkaTolshina.AccessibleDescription = Nothing
		Me.Label_RamkaTolshina.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_RamkaTolshina, StringHolder.GetString(1708, 1879094417, ""))
		Me.Label_RamkaTolshina.BackColor = System.Drawing.SystemColors.Control
		Me.Label_RamkaTolshina.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_RamkaTolshina.Font = Nothing
		Me.Label_RamkaTolshina.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_RamkaTolshina.Name = StringHolder.GetString(1709, 1879094417, "")
		Me.Picture_RamkaColor.AccessibleDescription = Nothing
		Me.Picture_RamkaColor.AccessibleName = Nothing
		resources.ApplyResources(Me.Picture_RamkaColor, StringHolder.GetString(1710, 1879094457, "ꚾꚆꚓꚅꚇꚁꚑꚪꚤꚖꚕꚒꚛꚸꚓꚑꚑꚍ"))
		Me.Picture_RamkaColor.BackColor = System.Drawing.Color.Red
		Me.Picture_RamkaColor.BackgroundImage = Nothing
		Me.Picture_RamkaColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture_RamkaColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture_RamkaColor.Font = Nothing
		Me.Picture_RamkaColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture_RamkaColor.ImageLocation = Nothing
		Me.Picture_RamkaColor.Name = StringHolder.GetString(1711, 1879094457, "ꚾꚆꚓꚅꚇꚁꚑꚪꚤꚖꚕꚒꚛꚸꚓꚑꚑꚍ")
		Me.Picture_RamkaColor.TabStop = False
		Me.Picture_PodlojkaColor.AccessibleDescription = Nothing
		Me.Picture_PodlojkaColor.AccessibleName = Nothing
		resources.ApplyResources(Me.Picture_PodlojkaColor, StringHolder.GetString(1712, 1879094495, ""))
		Me.Picture_PodlojkaColor.BackColor = System.Drawing.Color.White
		Me.Picture_PodlojkaColor.BackgroundImage = Nothing
		Me.Picture_PodlojkaColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture_PodlojkaColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture_PodlojkaColor.Font = Nothing
		Me.Picture_PodlojkaColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture_PodlojkaColor.ImageLocation = Nothing
		Me.Picture_PodlojkaColor.Name = StringHolder.GetString(1713, 1879094495, "")
		Me.Picture_PodlojkaColor.TabStop = False
		Me.Check_OnlyPodlojka.AccessibleDescription = Nothing
		Me.Check_OnlyPodlojka.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_OnlyPodlojka, StringHolder.GetString(1714, 1879094539, ""))
		Me.Check_OnlyPodlojka.BackColor = System.Drawing.SystemColors.Control
		Me.Check_OnlyPodlojka.BackgroundImage = Nothing
		Me.Check_OnlyPodlojka.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_OnlyPodlojka.Font = Nothing
		Me.Check_OnlyPodlojka.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_OnlyPodlojka.Name = StringHolder.GetString(1715, 1879094539, "")
		Me.Check_OnlyPodlojka.UseVisualStyleBackColor = False
		Me.Line_RamkaNiz.AccessibleDescription = Nothing
		Me.Line_RamkaNiz.AccessibleName = Nothing
		resources.ApplyResources(Me.Line_RamkaNiz, StringHolder.GetString(1716, 1879094577, ""))
		Me.Line_RamkaNiz.BackColor = System.Drawing.Color.Black
		Me.Line_RamkaNiz.BackgroundImage = Nothing
		Me.Line_RamkaNiz.Font = Nothing
		Me.Line_RamkaNiz.Name = StringHolder.GetString(1717, 1879094577, "")
		Me.Check_Ramka.AccessibleDescription = Nothing
		Me.Check_Ramka.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_Ramka, StringHolder.GetString(1718, 1879094605, "ڵڟڝښڑڤڮڜړڔݡ"))
		Me.Check_Ramka.BackColor = System.Drawing.SystemColors.Control
		Me.Check_Ramka.BackgroundImage = Nothing
		Me.Check_Ramka.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_Ramka.Font = Nothing
		Me.Check_Ramka.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_Ramka.Name = StringHolder.GetString(1719, 1879094605, "ڵڟڝښڑڤڮڜړڔݡ")
		Me.Check_Ramka.UseVisualStyleBackColor = False
		Me.Line_RamkaVerh.AccessibleDescription = Nothing
		Me.Line_RamkaVerh.AccessibleName = Nothing
		resources.ApplyResources(Me.Line_RamkaVerh, StringHolder.GetString(1720, 1879094629, "ԦԂԂԈԱԽԑԜԙԒԢԐԄԟ"))
		Me.Line_RamkaVerh.BackColor = System.Drawing.Color.Black
		Me.Line_RamkaVerh.BackgroundImage = Nothing
		Me.Line_RamkaVerh.Font = Nothing
		Me.Line_RamkaVerh.Name = StringHolder.GetString(1721, 1879094629, "ԦԂԂԈԱԽԑԜԙԒԢԐԄԟ")
		Me.Check_Podlojka.AccessibleDescription = Nothing
		Me.Check_Podlojka.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_Podlojka, StringHolder.GetString(1722, 1879094659, "⁸⁔⁘⁝⁔‟‑" & ChrW(&H202D) & "‧" & ChrW(&H2028) & ChrW(&H202A) & ChrW(&H202C) & ChrW(&H202C) & ChrW(&H2029)))
		Me.Check_Podlojka.BackColor = System.Drawing.SystemColors.Control
		Me.Check_Podlojka.BackgroundImage = Nothing
		Me.Check_Podlojka.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_Podlojka.Font = Nothing
		Me.Check_Podlojka.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_Podlojka.Name = StringHolder.GetString(1723, 1879094659, "⁸⁔⁘⁝⁔‟‑" & ChrW(&H202D) & "‧" & ChrW(&H2028) & ChrW(&H202A) & ChrW(&H202C) & ChrW(&H202C) & ChrW(&H2029))
		Me.Check_Podlojka.UseVisualStyleBackColor = False
		Me.Line_RamkaPravoe.AccessibleDescription = Nothing
		Me.Line_RamkaPravoe.AccessibleName = Nothing
		resources.ApplyResources(Me.Line_RamkaPravoe, StringHolder.GetString(1724, 1879094689, ""))
		Me.Line_RamkaPravoe.BackColor = System.Drawing.Color.Black
		Me.Line_RamkaPravoe.BackgroundImage = Nothing
		Me.Line_RamkaPravoe.Font = Nothing
		Me.Line_RamkaPravoe.Name = StringHolder.GetString(1725, 1879094689, "")
		Me.Line_RamkaLevoe.AccessibleDescription = Nothing
		Me.Line_RamkaLevoe.AccessibleName = Nothing
		resources.ApplyResources(Me.Line_RamkaLevoe, StringHolder.GetString(1726, 1879094723, ""))
		Me.Line_RamkaLevoe.BackColor = System.Drawing.Color.Black
		Me.Line_RamkaLevoe.BackgroundImage = Nothing
		Me.Line_RamkaLevoe.Font = Nothing
		Me.Line_RamkaLevoe.Name = StringHolder.GetString(1727, 1879094723, "")
		Me.Label_RamkaText.AccessibleDescription = Nothing
		Me.Label_RamkaText.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_RamkaText, StringHolder.GetString(1728, 1879094755, ""))
		Me.Label_RamkaText.BackColor = System.Drawing.Color.Transparent
		Me.Label_RamkaText.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_RamkaText.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_RamkaText.Name = StringHolder.GetString(1729, 1879094755, "")
		Me.Text_RamkaDlina.AcceptsReturn = True
		Me.Text_RamkaDlina.AccessibleDescription = Nothing
		Me.Text_RamkaDlina.AccessibleName = Nothing
		resources.ApplyResources(Me.Text_RamkaDlina, StringHolder.GetString(1730, 1879094787, ""))
		Me.Text_RamkaDlina.BackColor = System.Drawing.SystemColors.Window
		Me.Text_RamkaDlina.BackgroundImage = Nothing
		Me.Text_RamkaDlina.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text_RamkaDlina.Font = Nothing
		Me.Text_RamkaDlina.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_RamkaDlina.Name = StringHolder.GetString(1731, 1879094787, "")
		Me.Text_RamkaVisota.AcceptsReturn = True
		Me.Text_RamkaVisota.AccessibleDescription = Nothing
		Me.Text_RamkaVisota.AccessibleName = Nothing
		resources.ApplyResources(Me.Text_RamkaVisota, StringHolder.GetString(1732, 1879094819, ""))
		Me.Text_RamkaVisota.BackColor = System.Drawing.SystemColors.Window
		Me.Text_RamkaVisota.BackgroundImage = Nothing
		Me.Text_RamkaVisota.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text_RamkaVisota.Font = Nothing
		Me.Text_RamkaVisota.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_RamkaVisota.Name = StringHolder.GetString(1733, 1879094819, "")
		Me.Check_RamkaLevoe.AccessibleDescription = Nothing
		Me.Check_RamkaLevoe.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_RamkaLevoe, StringHolder.GetString(1734, 1879094853, ""))
		Me.Check_RamkaLevoe.BackColor = System.Drawing.SystemColors.Control
		Me.Check_RamkaLevoe.BackgroundImage = Nothing
		Me.Check_RamkaLevoe.Checked = True
		Me.Check_RamkaLevoe.CheckState = System.Windows.Forms.CheckState.Checked
		Me.Check_RamkaLevoe.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_RamkaLevoe.Font = Nothing
		Me.Check_RamkaLevoe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_RamkaLevoe.Name = StringHolder.GetString(1735, 1879094853, "")
		Me.Check_RamkaLevoe.UseVisualStyleBackColor = False
		Me.Label_Podlojka.AccessibleDescription = Nothing
		Me.Label_Podlojka.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_Podlojka, StringHolder.GetString(1736, 1879094887, "⤮⤂⤆⤀⤊⤸⤸⤆⤎⤇⤃⤇⤅⤎"))
		Me.Label_Podlojka.BackColor = System.Drawing.Color.White
		Me.Label_Podlojka.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Podlojka.Font = Nothing
		Me.Label_Podlojka.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Podlojka.Name = StringHolder.GetString(1737, 1879094887, "⤮⤂⤆⤀⤊⤸⤸⤆⤎⤇⤃⤇⤅⤎")
		Me.Check_RamkaPravoe.AccessibleDescription = Nothing
		Me.Check_RamkaPravoe.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_RamkaPravoe, StringHolder.GetString(1738, 1879094917, "ẖẾẲẻẲẅẉẽẰẵẾẰẓẃẕẋẀ"))
		Me.Check_RamkaPravoe.BackColor = System.Drawing.SystemColors.Control
		Me.Check_RamkaPravoe.BackgroundImage = Nothing
		Me.Check_RamkaPravoe.Checked = True
		Me.Check_RamkaPravoe.CheckState = System.Windows.Forms.CheckState.Checked
		Me.Check_RamkaPravoe.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_RamkaPravoe.Font = Nothing
		Me.Check_RamkaPravoe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_RamkaPravoe.Name = StringHolder.GetString(1739, 1879094917, "ẖẾẲẻẲẅẉẽẰẵẾẰẓẃẕẋẀ")
		Me.Check_RamkaPravoe.UseVisualStyleBackColor = False
		Me.Label_RamkaVisota.AccessibleDescription = Nothing
		Me.Label_RamkaVisota.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_RamkaVisota, StringHolder.GetString(1740, 1879094953, ""))
		Me.Label_RamkaVisota.BackColor = System.Drawing.SystemColors.Control
		Me.Label_RamkaVisota.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_RamkaVisota.Font = Nothing
		Me.Label_RamkaVisota.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_RamkaVisota.Name = StringHolder.GetString(1741, 1879094953, "")
		Me.Check_RamkaVerh.AccessibleDescription = Nothing
		Me.Check_RamkaVerh.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_RamkaVerh, StringHolder.GetString(1742, 1879094989, ""))
		Me.Check_RamkaVerh.BackColor = System.Drawing.SystemColors.Control
		Me.Check_RamkaVerh.BackgroundImage = Nothing
		Me.Check_RamkaVerh.Checked = True
		Me.Check_RamkaVerh.CheckState = System.Windows.Forms.CheckState.Checked
		Me.Check_RamkaVerh.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_RamkaVerh.Font = Nothing
		Me.Check_RamkaVerh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_RamkaVerh.Name = StringHolder.GetString(1743, 1879094989, "")
		Me.Check_RamkaVerh.UseVisualStyleBackColor = False
		Me.Label_RamkaDlina.AccessibleDescription = Nothing
		Me.Label_RamkaDlina.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_RamkaDlina, StringHolder.GetString(1744, 1879095021, ""))
		Me.Label_RamkaDlina.BackColor = System.Drawing.SystemColors.Control
		Me.Label_RamkaDlina.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_RamkaDlina.Font = Nothing
		Me.Label_RamkaDlina.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_RamkaDlina.Name = StringHolder.GetString(1745, 1879095021, "")
		Me.Check_RamkaNiz.AccessibleDescription = Nothing
		Me.Check_RamkaNiz.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_RamkaNiz, StringHolder.GetString(1746, 1879095055, "㉓㉹㉷㉰㉿㉊㉄㉶㉵㉲㉻㉕㉵㉧"))
		Me.Check_RamkaNiz.BackColor = System.Drawing.SystemColors.Control
		Me.Check_RamkaNiz.BackgroundImage = Nothing
		Me.Check_RamkaNiz.Checked = True
		Me.Check_RamkaNiz.CheckState = System.Windows.Forms.CheckState.Checked
		Me.Check_RamkaNiz.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_RamkaNiz.Font = Nothing
		Me.Check_RamkaNiz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_RamkaNiz.Name = StringHolder.GetString(1747, 1879095055, "㉓㉹㉷㉰㉿㉊㉄㉶㉵㉲㉻㉕㉵㉧")
		Me.Check_RamkaNiz.UseVisualStyleBackColor = False
		Me.Check_PodlojkaPoText.AccessibleDescription = Nothing
		Me.Check_PodlojkaPoText.AccessibleName = Nothing
		resources.ApplyResources(Me.Check_PodlojkaPoText, StringHolder.GetString(1748, 1879095085, ""))
		Me.Check_PodlojkaPoText.BackColor = System.Drawing.SystemColors.Control
		Me.Check_PodlojkaPoText.BackgroundImage = Nothing
		Me.Check_PodlojkaPoText.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_PodlojkaPoText.Font = Nothing
		Me.Check_PodlojkaPoText.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_PodlojkaPoText.Name = StringHolder.GetString(1749, 1879095085, "")
		Me.Check_PodlojkaPoText.UseVisualStyleBackColor = False
		Me.Label_RamkaCvet.AccessibleDescription = Nothing
		Me.Label_RamkaCvet.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_RamkaCvet, StringHolder.GetString(1750, 1879095127, ""))
		Me.Label_RamkaCvet.Font = Nothing
		Me.Label_RamkaCvet.Name = StringHolder.GetString(1751, 1879095127, "")
		Me.Label_PodlojkaCvet.AccessibleDescription = Nothing
		Me.Label_PodlojkaCvet.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_PodlojkaCvet, StringHolder.GetString(1752, 1879095159, "ﵫ﵉﵋﵏﵇ﵳﵽ﵁﵋ﵜﵞﵘﵘﵕﵶ﵀ﵒ﵌"))
		Me.Label_PodlojkaCvet.Font = Nothing
		Me.Label_PodlojkaCvet.Name = StringHolder.GetString(1753, 1879095159, "ﵫ﵉﵋﵏﵇ﵳﵽ﵁﵋ﵜﵞﵘﵘﵕﵶ﵀ﵒ﵌")
		Me.Picture_Kartinka.AccessibleDescription = Nothing
		Me.Picture_Kartinka.AccessibleName = Nothing
		resources.ApplyResources(Me.Picture_Kartinka, StringHolder.GetString(1754, 1879095197, ""))
		Me.Picture_Kartinka.BackColor = System.Drawing.Color.Transparent
		Me.Picture_Kartinka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture_Kartinka.Controls.Add(Me.Label_KartinkaNomer)
		Me.Picture_Kartinka.Controls.Add(Me.Shape_KartinkaPole)
		Me.Picture_Kartinka.Controls.Add(Me.Image_Kartinka)
		Me.Picture_Kartinka.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture_Kartinka.Font = Nothing
		Me.Picture_Kartinka.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture_Kartinka.Name = StringHolder.GetString(1755, 1879095197, "")
		Me.Picture_Kartinka.TabStop = True
		Me.Label_KartinkaNomer.AccessibleDescription = Nothing
		Me.Label_KartinkaNomer.AccessibleName = Nothing
		resources.ApplyResources(Me.Label_KartinkaNomer, StringHolder.GetString(1756, 1879095231, ""))
		Me.Label_KartinkaNomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label_KartinkaNomer.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_KartinkaNomer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_KartinkaNomer.Name = StringHolder.GetString(1757, 1879095231, "")
		Me.Shape_KartinkaPole.AccessibleDescription = Nothing
		Me.Shape_KartinkaPole.AccessibleName = Nothing
		resources.ApplyResources(Me.Shape_KartinkaPole, StringHolder.GetString(1758, 1879095271, ""))
		Me.Shape_KartinkaPole.BackColor = System.Drawing.Color.Transparent
		Me.Shape_KartinkaPole.BackgroundImage = Nothing
		Me.Shape_KartinkaPole.Font = Nothing
		Me.Shape_KartinkaPole.ImageLocation = Nothing
		Me.Shape_KartinkaPole.Name = StringHolder.GetString(1759, 1879095271, "")
		Me.Shape_KartinkaPole.TabStop = False
		Me.Image_Kartinka.AccessibleDescription = Nothing
		Me.Image_Kartinka.AccessibleName = Nothing
		resources.ApplyResources(Me.Image_Kartinka, StringHolder.GetString(1760, 1879095309, ""))
		Me.Image_Kartinka.BackColor = System.Drawing.Color.Transparent
		Me.Image_Kartinka.BackgroundImage = Nothing
		Me.Image_Kartinka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Image_Kartinka.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image_Kartinka.Font = Nothing
		Me.Image_Kartinka.ImageLocation = Nothing
		Me.Image_Kartinka.Name = StringHolder.GetString(1761, 1879095309, "")
		Me.Image_Kartinka.TabStop = False
		Me.Button_Preview.AccessibleDescription = Nothing
		Me.Button_Preview.AccessibleName = Nothing
		resources.ApplyResources(Me.Button_Preview, StringHolder.GetString(1762, 1879095339, "꺱꺁꺁꺂꺘꺖꺦꺪꺉꺙꺋꺗꺚꽷"))
		Me.Button_Preview.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Preview.BackgroundImage = Nothing
		Me.Button_Preview.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Preview.Font = Nothing
		Me.Button_Preview.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Preview.Name = StringHolder.GetString(1763, 1879095339, "꺱꺁꺁꺂꺘꺖꺦꺪꺉꺙꺋꺗꺚꽷")
		Me.Button_Preview.UseVisualStyleBackColor = False
		Me.AccessibleDescription = Nothing
		Me.AccessibleName = Nothing
		resources.ApplyResources(Me, StringHolder.GetString(1764, 1879050259, ""))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackgroundImage = Nothing
		Me.Controls.Add(Me.SSTabNomer)
		Me.Controls.Add(Me.Button_Preview)
		Me.Controls.Add(Me.Picture_Kartinka)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = Nothing
		Me.Name = StringHolder.GetString(1765, 1879095369, "")
		Me.SSTabNomer.ResumeLayout(False)
		Me.SSTab1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel1.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame_Diapozon.ResumeLayout(False)
		Me.Frame_Diapozon.PerformLayout()
		Me.Frame_Pozicia.ResumeLayout(False)
		Me.Frame_Pozicia.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.Frame_NomerList.ResumeLayout(False)
		Me.Frame_NomerList.PerformLayout()
		Me.SSTab2.ResumeLayout(False)
		Me.Frame_SvoistvoText.ResumeLayout(False)
		Me.Frame_SvoistvoText.PerformLayout()
		CType(Me.Picture_TextColor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Slider_Prozrachnost, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame_Simetria.ResumeLayout(False)
		Me.Frame_Simetria.PerformLayout()
		CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame_TipCifra.ResumeLayout(False)
		Me.Frame_TipCifra.PerformLayout()
		Me.SSTab3.ResumeLayout(False)
		Me.Frame_PodlojkaRamka.ResumeLayout(False)
		Me.Frame_PodlojkaRamka.PerformLayout()
		CType(Me.Picture_RamkaColor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture_PodlojkaColor, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture_Kartinka.ResumeLayout(False)
		Me.Picture_Kartinka.PerformLayout()
		CType(Me.Shape_KartinkaPole, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image_Kartinka, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region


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

    Public WithEvents Label_IntervalNomer As System.Windows.Forms.Label
    Public WithEvents Label_PrefixText As System.Windows.Forms.Label
    Public WithEvents Label_SuffixText As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Button_Preview As System.Windows.Forms.Button
    Public WithEvents SSTab2 As System.Windows.Forms.TabPage
    Public WithEvents Check_PodlojkaUchetVisotaBukvi As System.Windows.Forms.CheckBox
    Public WithEvents Frame_Simetria As System.Windows.Forms.GroupBox
    Public WithEvents Picture3 As System.Windows.Forms.PictureBox
    Public WithEvents Check_Simetria As System.Windows.Forms.CheckBox
    Public WithEvents Frame_SvoistvoText As System.Windows.Forms.GroupBox
    Public WithEvents Combo_TextPovorot As System.Windows.Forms.ComboBox
    Public WithEvents Combo_TextRazmer As System.Windows.Forms.ComboBox
    Public WithEvents Combo_Shrift As System.Windows.Forms.ComboBox
    Public WithEvents Picture_TextColor As System.Windows.Forms.PictureBox
    Public WithEvents Check_TextKursiv As System.Windows.Forms.CheckBox
    Public WithEvents Check_TextJirnii As System.Windows.Forms.CheckBox
    Public WithEvents Label_Prozrachnost As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label_TextCvet As System.Windows.Forms.Label
    Public WithEvents Label_TextStil As System.Windows.Forms.Label
    Public WithEvents Label_TextRazmer As System.Windows.Forms.Label
    Public WithEvents Label_Shrift As System.Windows.Forms.Label
    Public WithEvents Label_TextPovorot As System.Windows.Forms.Label
    Public WithEvents Label_ProzrachnostProcent As System.Windows.Forms.Label
    Public WithEvents Frame_TipCifra As System.Windows.Forms.GroupBox
    Public WithEvents Option_TipTextRim As System.Windows.Forms.RadioButton
    Public WithEvents Option_TipTextArabic As System.Windows.Forms.RadioButton
    Public WithEvents Option_TipTextBukva As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Check_TextVnedrit As System.Windows.Forms.CheckBox
    Public WithEvents Check_CodirovkaText As System.Windows.Forms.CheckBox
    Public WithEvents Combo_CodirovkaText As System.Windows.Forms.ComboBox
    Friend WithEvents Slider_Prozrachnost As System.Windows.Forms.TrackBar
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Option_ViravTextLeft As System.Windows.Forms.RadioButton
    Friend WithEvents Option_ViravTextCentr As System.Windows.Forms.RadioButton
    Friend WithEvents Option_ViravTextRight As System.Windows.Forms.RadioButton
    Friend WithEvents Option_ViravTextAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Shape_KartinkaPole As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option_TextPositionUgol As System.Windows.Forms.RadioButton
    Friend WithEvents Option_TextPositionCentr As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SSTab3 As System.Windows.Forms.TabPage
    Public WithEvents Frame_PodlojkaRamka As System.Windows.Forms.GroupBox
    Friend WithEvents Label_RamkaCvet As System.Windows.Forms.Label
    Friend WithEvents Label_PodlojkaCvet As System.Windows.Forms.Label
    Public WithEvents Combo_RamkaTolshina As System.Windows.Forms.ComboBox
    Public WithEvents Label_RamkaTolshina As System.Windows.Forms.Label
    Public WithEvents Picture_RamkaColor As System.Windows.Forms.PictureBox
    Public WithEvents Picture_PodlojkaColor As System.Windows.Forms.PictureBox
End Class
