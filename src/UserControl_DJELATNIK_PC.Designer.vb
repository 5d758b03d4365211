Partial Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl_DJELATNIK_PC))
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.panel_back_1 = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_nefiskal_eracuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_napojnice_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_F_option_2 = New Infragistics.Win.Misc.UltraLabel()
        Me.panel_back_2 = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_TotalPrice = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_popust = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_napomena_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_napomena = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_djelatnik = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_djel_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pred_racun_broj_stat = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pred_racun_broj = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_iznos_bez_popusta_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Price_BezPopusta = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_discount_stat = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_discount = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pred_racun_iznos_stat = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pred_racun_iznos = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_PDV_total = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pov_nak_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pov_nak = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pdv_static = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lbl_licence_expire = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_plavo = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ObjektName = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ObjektType = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_fiskalizacija_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_posl_prostor_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_certifikat_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_uredaj_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Time = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_date = New Infragistics.Win.Misc.UltraLabel()
        Me.PictureBox_BLUEPOS = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lbl_F_option_3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_F_option_1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_racuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.panel_back_1.ClientArea.SuspendLayout()
        Me.panel_back_1.SuspendLayout()
        Me.panel_back_2.ClientArea.SuspendLayout()
        Me.panel_back_2.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = True
        Me.TimerTime.Interval = 1000
        '
        'panel_back_1
        '
        Me.panel_back_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.panel_back_1.Appearance = Appearance1
        '
        'panel_back_1.ClientArea
        '
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nefiskal_eracuni_info)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nefiskal_napojnice_info)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_F_option_2)
        Me.panel_back_1.ClientArea.Controls.Add(Me.panel_back_2)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_licence_expire)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_plavo)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_ObjektName)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_ObjektType)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_fiskalizacija_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nap_posl_prostor_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_certifikat_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nap_uredaj_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_Time)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_date)
        Me.panel_back_1.ClientArea.Controls.Add(Me.PictureBox_BLUEPOS)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_F_option_3)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_F_option_1)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nefiskal_racuni_info)
        Me.panel_back_1.Location = New System.Drawing.Point(0, 0)
        Me.panel_back_1.Name = "panel_back_1"
        Me.panel_back_1.Size = New System.Drawing.Size(1024, 768)
        Me.panel_back_1.TabIndex = 0
        '
        'lbl_nefiskal_eracuni_info
        '
        Me.lbl_nefiskal_eracuni_info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.Black
        Appearance2.ForeColor = System.Drawing.Color.Red
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance2.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_eracuni_info.Appearance = Appearance2
        Me.lbl_nefiskal_eracuni_info.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_nefiskal_eracuni_info.Location = New System.Drawing.Point(271, 146)
        Me.lbl_nefiskal_eracuni_info.Name = "lbl_nefiskal_eracuni_info"
        Me.lbl_nefiskal_eracuni_info.Size = New System.Drawing.Size(482, 12)
        Me.lbl_nefiskal_eracuni_info.TabIndex = 18
        Me.lbl_nefiskal_eracuni_info.Text = "x Postoje ERacuni na cekanju (12345)"
        '
        'lbl_nefiskal_napojnice_info
        '
        Me.lbl_nefiskal_napojnice_info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.Black
        Appearance3.ForeColor = System.Drawing.Color.Red
        Appearance3.TextHAlignAsString = "Center"
        Appearance3.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance3.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_napojnice_info.Appearance = Appearance3
        Me.lbl_nefiskal_napojnice_info.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_nefiskal_napojnice_info.Location = New System.Drawing.Point(271, 134)
        Me.lbl_nefiskal_napojnice_info.Name = "lbl_nefiskal_napojnice_info"
        Me.lbl_nefiskal_napojnice_info.Size = New System.Drawing.Size(482, 12)
        Me.lbl_nefiskal_napojnice_info.TabIndex = 17
        Me.lbl_nefiskal_napojnice_info.Text = "x Postoje nefiskalizirane napojnice (12345)"
        '
        'lbl_F_option_2
        '
        Me.lbl_F_option_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.ForeColor = System.Drawing.Color.Gold
        Appearance4.TextHAlignAsString = "Center"
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance4.TextVAlignAsString = "Middle"
        Me.lbl_F_option_2.Appearance = Appearance4
        Me.lbl_F_option_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_F_option_2.Location = New System.Drawing.Point(0, 716)
        Me.lbl_F_option_2.Name = "lbl_F_option_2"
        Me.lbl_F_option_2.Size = New System.Drawing.Size(1024, 25)
        Me.lbl_F_option_2.TabIndex = 16
        Me.lbl_F_option_2.Text = "x F1 - Pomoć    F2 - Izbornik    F3 - Lista artikala    F5 - Zaključak račun" & _
    "a    Alt+F5 - Zaključak računa R1/R2"
        '
        'panel_back_2
        '
        Me.panel_back_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'panel_back_2.ClientArea
        '
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_TotalPrice)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_popust)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_napomena_static)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_napomena)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_djelatnik)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_djel_static)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pred_racun_broj_stat)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pred_racun_broj)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_iznos_bez_popusta_static)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_Price_BezPopusta)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_discount_stat)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_discount)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pred_racun_iznos_stat)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pred_racun_iznos)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_PDV_total)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pov_nak_static)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pov_nak)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_pdv_static)
        Me.panel_back_2.ClientArea.Controls.Add(Me.UltraGrid_Main)
        Me.panel_back_2.Location = New System.Drawing.Point(10, 172)
        Me.panel_back_2.Name = "panel_back_2"
        Me.panel_back_2.Size = New System.Drawing.Size(1004, 515)
        Me.panel_back_2.TabIndex = 13
        '
        'lbl_TotalPrice
        '
        Me.lbl_TotalPrice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ForeColor = System.Drawing.Color.Gold
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance5.TextVAlignAsString = "Middle"
        Me.lbl_TotalPrice.Appearance = Appearance5
        Me.lbl_TotalPrice.Font = New System.Drawing.Font("Tahoma", 62.25!)
        Me.lbl_TotalPrice.Location = New System.Drawing.Point(318, 411)
        Me.lbl_TotalPrice.Name = "lbl_TotalPrice"
        Me.lbl_TotalPrice.Size = New System.Drawing.Size(682, 101)
        Me.lbl_TotalPrice.TabIndex = 18
        Me.lbl_TotalPrice.Text = "23.156,89"
        '
        'lbl_popust
        '
        Me.lbl_popust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.ForeColor = System.Drawing.Color.LightGreen
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance6.TextVAlignAsString = "Middle"
        Me.lbl_popust.Appearance = Appearance6
        Me.lbl_popust.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_popust.Location = New System.Drawing.Point(318, 361)
        Me.lbl_popust.Name = "lbl_popust"
        Me.lbl_popust.Size = New System.Drawing.Size(367, 24)
        Me.lbl_popust.TabIndex = 13
        Me.lbl_popust.Text = "x Popust: Na artikle sa popustom na cijenu"
        '
        'lbl_napomena_static
        '
        Me.lbl_napomena_static.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance7.TextVAlignAsString = "Middle"
        Me.lbl_napomena_static.Appearance = Appearance7
        Me.lbl_napomena_static.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_napomena_static.Location = New System.Drawing.Point(9, 468)
        Me.lbl_napomena_static.Name = "lbl_napomena_static"
        Me.lbl_napomena_static.Size = New System.Drawing.Size(95, 14)
        Me.lbl_napomena_static.TabIndex = 11
        Me.lbl_napomena_static.Text = "xNapomena:"
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.ForeColor = System.Drawing.Color.White
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance8.TextVAlignAsString = "Top"
        Me.lbl_napomena.Appearance = Appearance8
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_napomena.Location = New System.Drawing.Point(9, 483)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Size = New System.Drawing.Size(308, 28)
        Me.lbl_napomena.TabIndex = 12
        Me.lbl_napomena.Text = "Napomena je text do cetrdeset znakova te"
        '
        'lbl_djelatnik
        '
        Me.lbl_djelatnik.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance9.TextVAlignAsString = "Middle"
        Me.lbl_djelatnik.Appearance = Appearance9
        Me.lbl_djelatnik.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_djelatnik.Location = New System.Drawing.Point(115, 438)
        Me.lbl_djelatnik.Name = "lbl_djelatnik"
        Me.lbl_djelatnik.Size = New System.Drawing.Size(191, 26)
        Me.lbl_djelatnik.TabIndex = 10
        Me.lbl_djelatnik.Text = "Djelatnik name 1"
        '
        'lbl_djel_static
        '
        Me.lbl_djel_static.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance10.TextVAlignAsString = "Middle"
        Me.lbl_djel_static.Appearance = Appearance10
        Me.lbl_djel_static.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_djel_static.Location = New System.Drawing.Point(8, 438)
        Me.lbl_djel_static.Name = "lbl_djel_static"
        Me.lbl_djel_static.Size = New System.Drawing.Size(106, 26)
        Me.lbl_djel_static.TabIndex = 9
        Me.lbl_djel_static.Text = "xDjelatnik:"
        '
        'lbl_pred_racun_broj_stat
        '
        Me.lbl_pred_racun_broj_stat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance11.TextVAlignAsString = "Middle"
        Me.lbl_pred_racun_broj_stat.Appearance = Appearance11
        Me.lbl_pred_racun_broj_stat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_pred_racun_broj_stat.Location = New System.Drawing.Point(9, 364)
        Me.lbl_pred_racun_broj_stat.Name = "lbl_pred_racun_broj_stat"
        Me.lbl_pred_racun_broj_stat.Size = New System.Drawing.Size(131, 18)
        Me.lbl_pred_racun_broj_stat.TabIndex = 1
        Me.lbl_pred_racun_broj_stat.Text = "xPredhodni racun:"
        '
        'lbl_pred_racun_broj
        '
        Me.lbl_pred_racun_broj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance12.TextVAlignAsString = "Middle"
        Me.lbl_pred_racun_broj.Appearance = Appearance12
        Me.lbl_pred_racun_broj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_pred_racun_broj.Location = New System.Drawing.Point(141, 364)
        Me.lbl_pred_racun_broj.Name = "lbl_pred_racun_broj"
        Me.lbl_pred_racun_broj.Size = New System.Drawing.Size(165, 18)
        Me.lbl_pred_racun_broj.TabIndex = 2
        Me.lbl_pred_racun_broj.Text = "x 201108170005"
        '
        'lbl_iznos_bez_popusta_static
        '
        Me.lbl_iznos_bez_popusta_static.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance13.TextVAlignAsString = "Middle"
        Me.lbl_iznos_bez_popusta_static.Appearance = Appearance13
        Me.lbl_iznos_bez_popusta_static.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_iznos_bez_popusta_static.Location = New System.Drawing.Point(9, 421)
        Me.lbl_iznos_bez_popusta_static.Name = "lbl_iznos_bez_popusta_static"
        Me.lbl_iznos_bez_popusta_static.Size = New System.Drawing.Size(131, 16)
        Me.lbl_iznos_bez_popusta_static.TabIndex = 7
        Me.lbl_iznos_bez_popusta_static.Text = "xIznos bez popusta:"
        '
        'lbl_Price_BezPopusta
        '
        Me.lbl_Price_BezPopusta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.ForeColor = System.Drawing.Color.White
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance14.TextVAlignAsString = "Middle"
        Me.lbl_Price_BezPopusta.Appearance = Appearance14
        Me.lbl_Price_BezPopusta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Price_BezPopusta.Location = New System.Drawing.Point(141, 421)
        Me.lbl_Price_BezPopusta.Name = "lbl_Price_BezPopusta"
        Me.lbl_Price_BezPopusta.Size = New System.Drawing.Size(165, 16)
        Me.lbl_Price_BezPopusta.TabIndex = 8
        Me.lbl_Price_BezPopusta.Text = "12.156,89"
        '
        'lbl_discount_stat
        '
        Me.lbl_discount_stat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance15.TextVAlignAsString = "Middle"
        Me.lbl_discount_stat.Appearance = Appearance15
        Me.lbl_discount_stat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_discount_stat.Location = New System.Drawing.Point(9, 402)
        Me.lbl_discount_stat.Name = "lbl_discount_stat"
        Me.lbl_discount_stat.Size = New System.Drawing.Size(69, 18)
        Me.lbl_discount_stat.TabIndex = 5
        Me.lbl_discount_stat.Text = "xPopust:"
        '
        'lbl_discount
        '
        Me.lbl_discount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance16.TextVAlignAsString = "Middle"
        Me.lbl_discount.Appearance = Appearance16
        Me.lbl_discount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_discount.Location = New System.Drawing.Point(79, 402)
        Me.lbl_discount.Name = "lbl_discount"
        Me.lbl_discount.Size = New System.Drawing.Size(227, 18)
        Me.lbl_discount.TabIndex = 6
        Me.lbl_discount.Text = "50%"
        '
        'lbl_pred_racun_iznos_stat
        '
        Me.lbl_pred_racun_iznos_stat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance17.TextHAlignAsString = "Left"
        Appearance17.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance17.TextVAlignAsString = "Middle"
        Me.lbl_pred_racun_iznos_stat.Appearance = Appearance17
        Me.lbl_pred_racun_iznos_stat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_pred_racun_iznos_stat.Location = New System.Drawing.Point(9, 383)
        Me.lbl_pred_racun_iznos_stat.Name = "lbl_pred_racun_iznos_stat"
        Me.lbl_pred_racun_iznos_stat.Size = New System.Drawing.Size(131, 18)
        Me.lbl_pred_racun_iznos_stat.TabIndex = 3
        Me.lbl_pred_racun_iznos_stat.Text = "xIznos pr. racuna:"
        '
        'lbl_pred_racun_iznos
        '
        Me.lbl_pred_racun_iznos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance18.ForeColor = System.Drawing.Color.White
        Appearance18.TextHAlignAsString = "Left"
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance18.TextVAlignAsString = "Middle"
        Me.lbl_pred_racun_iznos.Appearance = Appearance18
        Me.lbl_pred_racun_iznos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_pred_racun_iznos.Location = New System.Drawing.Point(141, 383)
        Me.lbl_pred_racun_iznos.Name = "lbl_pred_racun_iznos"
        Me.lbl_pred_racun_iznos.Size = New System.Drawing.Size(165, 18)
        Me.lbl_pred_racun_iznos.TabIndex = 4
        Me.lbl_pred_racun_iznos.Text = "x 34.345,23"
        '
        'lbl_PDV_total
        '
        Me.lbl_PDV_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.TextHAlignAsString = "Right"
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance19.TextVAlignAsString = "Middle"
        Me.lbl_PDV_total.Appearance = Appearance19
        Me.lbl_PDV_total.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_PDV_total.Location = New System.Drawing.Point(873, 386)
        Me.lbl_PDV_total.Name = "lbl_PDV_total"
        Me.lbl_PDV_total.Size = New System.Drawing.Size(100, 24)
        Me.lbl_PDV_total.TabIndex = 17
        Me.lbl_PDV_total.Text = "2.156,89"
        '
        'lbl_pov_nak_static
        '
        Me.lbl_pov_nak_static.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance20.TextHAlignAsString = "Right"
        Appearance20.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance20.TextVAlignAsString = "Middle"
        Me.lbl_pov_nak_static.Appearance = Appearance20
        Me.lbl_pov_nak_static.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_pov_nak_static.Location = New System.Drawing.Point(687, 361)
        Me.lbl_pov_nak_static.Name = "lbl_pov_nak_static"
        Me.lbl_pov_nak_static.Size = New System.Drawing.Size(185, 24)
        Me.lbl_pov_nak_static.TabIndex = 14
        Me.lbl_pov_nak_static.Text = "x Povratna naknada:"
        '
        'lbl_pov_nak
        '
        Me.lbl_pov_nak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.TextHAlignAsString = "Right"
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance21.TextVAlignAsString = "Middle"
        Me.lbl_pov_nak.Appearance = Appearance21
        Me.lbl_pov_nak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_pov_nak.Location = New System.Drawing.Point(873, 361)
        Me.lbl_pov_nak.Name = "lbl_pov_nak"
        Me.lbl_pov_nak.Size = New System.Drawing.Size(100, 24)
        Me.lbl_pov_nak.TabIndex = 15
        Me.lbl_pov_nak.Text = "2.156,89"
        '
        'lbl_pdv_static
        '
        Me.lbl_pdv_static.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.ForeColor = System.Drawing.Color.DarkKhaki
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance22.TextVAlignAsString = "Middle"
        Me.lbl_pdv_static.Appearance = Appearance22
        Me.lbl_pdv_static.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_pdv_static.Location = New System.Drawing.Point(687, 386)
        Me.lbl_pdv_static.Name = "lbl_pdv_static"
        Me.lbl_pdv_static.Size = New System.Drawing.Size(185, 24)
        Me.lbl_pdv_static.TabIndex = 16
        Me.lbl_pdv_static.Text = "x PDV:"
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(161, Byte), Integer))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(60, Byte), Integer))
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance23
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UltraGrid_Main.DisplayLayout.Override.ActiveCellAppearance = Appearance24
        Me.UltraGrid_Main.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance25
        Appearance26.TextVAlignAsString = "Middle"
        Me.UltraGrid_Main.DisplayLayout.Override.RowAppearance = Appearance26
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.BackColor = System.Drawing.Color.Lime
        Appearance27.ForeColor = System.Drawing.Color.Red
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedCellAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance28
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance29.BackColor = System.Drawing.Color.Olive
        Me.UltraGrid_Main.DisplayLayout.Override.TemplateAddRowAppearance = Appearance29
        Me.UltraGrid_Main.DisplayLayout.Override.TemplateAddRowSpacingAfter = 8
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(5, 6)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(994, 350)
        Me.UltraGrid_Main.TabIndex = 24
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_licence_expire
        '
        Me.lbl_licence_expire.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.Black
        Appearance30.ForeColor = System.Drawing.Color.Red
        Appearance30.TextHAlignAsString = "Center"
        Appearance30.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance30.TextVAlignAsString = "Middle"
        Me.lbl_licence_expire.Appearance = Appearance30
        Me.lbl_licence_expire.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_licence_expire.Location = New System.Drawing.Point(231, 1)
        Me.lbl_licence_expire.Name = "lbl_licence_expire"
        Me.lbl_licence_expire.Size = New System.Drawing.Size(550, 26)
        Me.lbl_licence_expire.TabIndex = 1
        Me.lbl_licence_expire.Text = "YOUR LICENCE HAS EXPIRED.PLEASE CONTACT PROGRAM OWNER!!! YOUR LICENCE HAS EXPIRE" & _
    "D.PLEASE CONTACT PROGRAM OWNER!!!"
        Me.lbl_licence_expire.Visible = False
        '
        'lbl_plavo
        '
        Me.lbl_plavo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.Black
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.TextHAlignAsString = "Center"
        Appearance31.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance31.TextVAlignAsString = "Middle"
        Me.lbl_plavo.Appearance = Appearance31
        Me.lbl_plavo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_plavo.Location = New System.Drawing.Point(10, 158)
        Me.lbl_plavo.Name = "lbl_plavo"
        Me.lbl_plavo.Size = New System.Drawing.Size(1004, 14)
        Me.lbl_plavo.TabIndex = 12
        Me.lbl_plavo.Text = "plavo info data"
        '
        'lbl_ObjektName
        '
        Me.lbl_ObjektName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.Black
        Appearance32.ForeColor = System.Drawing.Color.Khaki
        Appearance32.TextHAlignAsString = "Center"
        Appearance32.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance32.TextVAlignAsString = "Middle"
        Me.lbl_ObjektName.Appearance = Appearance32
        Me.lbl_ObjektName.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_ObjektName.Location = New System.Drawing.Point(10, 65)
        Me.lbl_ObjektName.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_ObjektName.Name = "lbl_ObjektName"
        Me.lbl_ObjektName.Size = New System.Drawing.Size(1004, 52)
        Me.lbl_ObjektName.TabIndex = 5
        Me.lbl_ObjektName.Text = "X NAZIV OBJEKTA ŠĐČĆ"
        '
        'lbl_ObjektType
        '
        Me.lbl_ObjektType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.Black
        Appearance33.ForeColor = System.Drawing.Color.White
        Appearance33.TextHAlignAsString = "Center"
        Appearance33.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance33.TextVAlignAsString = "Middle"
        Me.lbl_ObjektType.Appearance = Appearance33
        Me.lbl_ObjektType.Font = New System.Drawing.Font("Tahoma", 20.25!)
        Me.lbl_ObjektType.Location = New System.Drawing.Point(231, 28)
        Me.lbl_ObjektType.Name = "lbl_ObjektType"
        Me.lbl_ObjektType.Size = New System.Drawing.Size(550, 36)
        Me.lbl_ObjektType.TabIndex = 2
        Me.lbl_ObjektType.Text = "X PRODAVAONICA"
        '
        'lbl_fiskalizacija_settings
        '
        Appearance34.BackColor = System.Drawing.Color.Black
        Appearance34.ForeColor = System.Drawing.Color.White
        Appearance34.TextHAlignAsString = "Center"
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance34.TextVAlignAsString = "Middle"
        Me.lbl_fiskalizacija_settings.Appearance = Appearance34
        Me.lbl_fiskalizacija_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_fiskalizacija_settings.Location = New System.Drawing.Point(10, 118)
        Me.lbl_fiskalizacija_settings.Name = "lbl_fiskalizacija_settings"
        Me.lbl_fiskalizacija_settings.Size = New System.Drawing.Size(260, 18)
        Me.lbl_fiskalizacija_settings.TabIndex = 6
        Me.lbl_fiskalizacija_settings.Text = "x Fiskalizacija:DA  DEMO"
        '
        'lbl_nap_posl_prostor_settings
        '
        Me.lbl_nap_posl_prostor_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.Black
        Appearance35.ForeColor = System.Drawing.Color.White
        Appearance35.TextHAlignAsString = "Center"
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance35.TextVAlignAsString = "Middle"
        Me.lbl_nap_posl_prostor_settings.Appearance = Appearance35
        Me.lbl_nap_posl_prostor_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nap_posl_prostor_settings.Location = New System.Drawing.Point(754, 118)
        Me.lbl_nap_posl_prostor_settings.Name = "lbl_nap_posl_prostor_settings"
        Me.lbl_nap_posl_prostor_settings.Size = New System.Drawing.Size(260, 18)
        Me.lbl_nap_posl_prostor_settings.TabIndex = 9
        Me.lbl_nap_posl_prostor_settings.Text = "X Posl.Prostor: Poslovnica 1"
        '
        'lbl_certifikat_settings
        '
        Appearance36.BackColor = System.Drawing.Color.Black
        Appearance36.ForeColor = System.Drawing.Color.White
        Appearance36.TextHAlignAsString = "Center"
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance36.TextVAlignAsString = "Middle"
        Me.lbl_certifikat_settings.Appearance = Appearance36
        Me.lbl_certifikat_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_certifikat_settings.Location = New System.Drawing.Point(10, 137)
        Me.lbl_certifikat_settings.Name = "lbl_certifikat_settings"
        Me.lbl_certifikat_settings.Size = New System.Drawing.Size(260, 18)
        Me.lbl_certifikat_settings.TabIndex = 7
        Me.lbl_certifikat_settings.Text = "x Certifikat: Greška (DEMO)"
        '
        'lbl_nap_uredaj_settings
        '
        Me.lbl_nap_uredaj_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.Black
        Appearance37.ForeColor = System.Drawing.Color.White
        Appearance37.TextHAlignAsString = "Center"
        Appearance37.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance37.TextVAlignAsString = "Middle"
        Me.lbl_nap_uredaj_settings.Appearance = Appearance37
        Me.lbl_nap_uredaj_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nap_uredaj_settings.Location = New System.Drawing.Point(754, 137)
        Me.lbl_nap_uredaj_settings.Name = "lbl_nap_uredaj_settings"
        Me.lbl_nap_uredaj_settings.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_nap_uredaj_settings.Size = New System.Drawing.Size(260, 18)
        Me.lbl_nap_uredaj_settings.TabIndex = 10
        Me.lbl_nap_uredaj_settings.Text = "X Nap.uređaj: 123     Slij: P"
        '
        'lbl_Time
        '
        Me.lbl_Time.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.Black
        Appearance38.ForeColor = System.Drawing.Color.White
        Appearance38.TextHAlignAsString = "Right"
        Appearance38.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance38.TextVAlignAsString = "Middle"
        Me.lbl_Time.Appearance = Appearance38
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Time.Location = New System.Drawing.Point(782, 34)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(232, 30)
        Me.lbl_Time.TabIndex = 4
        Me.lbl_Time.Text = "14:45:56"
        '
        'lbl_date
        '
        Me.lbl_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.Black
        Appearance39.ForeColor = System.Drawing.Color.White
        Appearance39.TextHAlignAsString = "Right"
        Appearance39.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance39.TextVAlignAsString = "Middle"
        Me.lbl_date.Appearance = Appearance39
        Me.lbl_date.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_date.Location = New System.Drawing.Point(782, 3)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(232, 30)
        Me.lbl_date.TabIndex = 3
        Me.lbl_date.Text = "x 23.12.2010"
        '
        'PictureBox_BLUEPOS
        '
        Appearance40.BackColor = System.Drawing.Color.Black
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.PictureBox_BLUEPOS.Appearance = Appearance40
        Me.PictureBox_BLUEPOS.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox_BLUEPOS.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.PictureBox_BLUEPOS.Image = CType(resources.GetObject("PictureBox_BLUEPOS.Image"), Object)
        Me.PictureBox_BLUEPOS.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox_BLUEPOS.Name = "PictureBox_BLUEPOS"
        Me.PictureBox_BLUEPOS.Size = New System.Drawing.Size(230, 60)
        Me.PictureBox_BLUEPOS.TabIndex = 0
        '
        'lbl_F_option_3
        '
        Me.lbl_F_option_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.ForeColor = System.Drawing.Color.Gold
        Appearance41.TextHAlignAsString = "Center"
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance41.TextVAlignAsString = "Middle"
        Me.lbl_F_option_3.Appearance = Appearance41
        Me.lbl_F_option_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_F_option_3.Location = New System.Drawing.Point(0, 741)
        Me.lbl_F_option_3.Name = "lbl_F_option_3"
        Me.lbl_F_option_3.Size = New System.Drawing.Size(1024, 25)
        Me.lbl_F_option_3.TabIndex = 15
        Me.lbl_F_option_3.Text = "x F1 - Pomoć    F2 - Izbornik    F3 - Lista artikala    F5 - Zaključak račun" & _
    "a    Alt+F5 - Zaključak računa R1/R2"
        '
        'lbl_F_option_1
        '
        Me.lbl_F_option_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.ForeColor = System.Drawing.Color.Gold
        Appearance42.TextHAlignAsString = "Center"
        Appearance42.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance42.TextVAlignAsString = "Middle"
        Me.lbl_F_option_1.Appearance = Appearance42
        Me.lbl_F_option_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_F_option_1.Location = New System.Drawing.Point(0, 691)
        Me.lbl_F_option_1.Name = "lbl_F_option_1"
        Me.lbl_F_option_1.Size = New System.Drawing.Size(1024, 25)
        Me.lbl_F_option_1.TabIndex = 14
        Me.lbl_F_option_1.Text = "x F1 - Pomoć    F2 - Izbornik    F3 - Lista artikala    F5 - Zaključak račun" & _
    "a    Alt+F5 - Zaključak računa R1/R2"
        '
        'lbl_nefiskal_racuni_info
        '
        Me.lbl_nefiskal_racuni_info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.Black
        Appearance43.ForeColor = System.Drawing.Color.Red
        Appearance43.TextHAlignAsString = "Center"
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance43.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_racuni_info.Appearance = Appearance43
        Me.lbl_nefiskal_racuni_info.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nefiskal_racuni_info.Location = New System.Drawing.Point(271, 118)
        Me.lbl_nefiskal_racuni_info.Name = "lbl_nefiskal_racuni_info"
        Me.lbl_nefiskal_racuni_info.Size = New System.Drawing.Size(482, 16)
        Me.lbl_nefiskal_racuni_info.TabIndex = 8
        Me.lbl_nefiskal_racuni_info.Text = "x Postoje nefiskalizirani racuni (12345)"
        '
        'UserControl_DJELATNIK_PC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.Controls.Add(Me.panel_back_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "UserControl_DJELATNIK_PC"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.panel_back_1.ClientArea.ResumeLayout(False)
        Me.panel_back_1.ResumeLayout(False)
        Me.panel_back_2.ClientArea.ResumeLayout(False)
        Me.panel_back_2.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
