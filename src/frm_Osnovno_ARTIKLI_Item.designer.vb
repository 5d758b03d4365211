Partial Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Osnovno_ARTIKLI_Item))
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.txt_sifra = New System.Windows.Forms.TextBox()
        Me.lbl_sifra = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_jmj = New System.Windows.Forms.Label()
        Me.lbl_price_vpc = New System.Windows.Forms.Label()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.lbl_stat10 = New System.Windows.Forms.Label()
        Me.lbl_stat7 = New System.Windows.Forms.Label()
        Me.lab_opt_F = New System.Windows.Forms.Label()
        Me.txt_price_vpc = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.txt_jmj = New System.Windows.Forms.TextBox()
        Me.lbl_articleGroup = New System.Windows.Forms.Label()
        Me.txt_articleGroup = New System.Windows.Forms.TextBox()
        Me.lbl_PDV = New System.Windows.Forms.Label()
        Me.txt_PDV = New System.Windows.Forms.TextBox()
        Me.lbl_articleGroup_ID = New System.Windows.Forms.Label()
        Me.lbl_PDV_ID = New System.Windows.Forms.Label()
        Me.lbl_PDV_postotak = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Grupa_PDV_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Grupa_PDV_Select = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Grupa_Artikala_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Grupa_Artikala_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat14 = New System.Windows.Forms.Label()
        Me.lbl_barcode = New System.Windows.Forms.Label()
        Me.txt_barcode = New System.Windows.Forms.TextBox()
        Me.txt_artikal_aktivan = New System.Windows.Forms.TextBox()
        Me.UltraButton_artikal_aktivan_NE = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_artikal_aktivan_DA = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat13 = New System.Windows.Forms.Label()
        Me.lbl_artikal_aktivan = New System.Windows.Forms.Label()
        Me.lbl_stat15 = New System.Windows.Forms.Label()
        Me.txt_opis = New System.Windows.Forms.TextBox()
        Me.lbl_opis = New System.Windows.Forms.Label()
        Me.Barcode_RacunNr = New TechnoRiver.BarcodeDeveloper.BarcodeControl()
        Me.picbox_barcode_empty = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog_Image = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog_Icon = New System.Windows.Forms.OpenFileDialog()
        Me.UltraButton_index_color_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_index_color_Select = New Infragistics.Win.Misc.UltraButton()
        Me.txt_index_color = New System.Windows.Forms.TextBox()
        Me.lbl_index_color = New System.Windows.Forms.Label()
        Me.lbl_stat18 = New System.Windows.Forms.Label()
        Me.UltraButton_index_size_Select = New Infragistics.Win.Misc.UltraButton()
        Me.txt_index_size = New System.Windows.Forms.TextBox()
        Me.lbl_index_size = New System.Windows.Forms.Label()
        Me.lbl_stat19 = New System.Windows.Forms.Label()
        Me.lbl_index_color_nr = New System.Windows.Forms.Label()
        Me.lbl_index_size_nr = New System.Windows.Forms.Label()
        Me.UltraButton_index_size_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat20 = New System.Windows.Forms.Label()
        Me.txt_marza = New System.Windows.Forms.TextBox()
        Me.lbl_marza = New System.Windows.Forms.Label()
        Me.lbl_stat21 = New System.Windows.Forms.Label()
        Me.txt_price_mpc = New System.Windows.Forms.TextBox()
        Me.lbl_price_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat22 = New System.Windows.Forms.Label()
        Me.txt_price_2_mpc = New System.Windows.Forms.TextBox()
        Me.lbl_price_2_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat23 = New System.Windows.Forms.Label()
        Me.txt_price_3_mpc = New System.Windows.Forms.TextBox()
        Me.lbl_price_3_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat29 = New System.Windows.Forms.Label()
        Me.txt_povratna_naknada = New System.Windows.Forms.TextBox()
        Me.lbl_povratna_naknada = New System.Windows.Forms.Label()
        Me.lbl_kategorija_ID = New System.Windows.Forms.Label()
        Me.txt_kategorija = New System.Windows.Forms.TextBox()
        Me.lbl_kategorija = New System.Windows.Forms.Label()
        Me.lbl_stat31 = New System.Windows.Forms.Label()
        Me.UltraButton_kategorija_Select = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_JMJ_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_TouchScreenGrupe = New System.Windows.Forms.Label()
        Me.lbl_stat32 = New System.Windows.Forms.Label()
        Me.UltraButton_TSGroup_Select = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak_Naljepnice = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_index_color_color = New System.Windows.Forms.Label()
        Me.lbl_stat33 = New System.Windows.Forms.Label()
        Me.txt_min_kol_skladiste = New System.Windows.Forms.TextBox()
        Me.lbl_min_kol_skladiste = New System.Windows.Forms.Label()
        Me.lbl_stat34 = New System.Windows.Forms.Label()
        Me.txt_kalo = New System.Windows.Forms.TextBox()
        Me.lbl_kalo = New System.Windows.Forms.Label()
        Me.UltraButton_Sifra_KPD_Select = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Sifra_KPD_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.txt_sifra_kpd = New System.Windows.Forms.TextBox()
        Me.lbl_sifra_kpd = New System.Windows.Forms.Label()
        Me.lbl_stat35 = New System.Windows.Forms.Label()
        Me.lbl_PDV_type = New System.Windows.Forms.Label()
        Me.lbl_stat36 = New System.Windows.Forms.Label()
        Me.UltraButton_BarCode_Select = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_BarCode_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid_BarCode = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.picbox_barcode_empty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid_BarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_stat1
        '
        Me.lbl_stat1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(8, 88)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat1.TabIndex = 9
        Me.lbl_stat1.Text = "xSifra artikla:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sifra
        '
        Me.txt_sifra.BackColor = System.Drawing.Color.White
        Me.txt_sifra.ForeColor = System.Drawing.Color.Black
        Me.txt_sifra.Location = New System.Drawing.Point(152, 89)
        Me.txt_sifra.MaxLength = 15
        Me.txt_sifra.Name = "txt_sifra"
        Me.txt_sifra.Size = New System.Drawing.Size(187, 30)
        Me.txt_sifra.TabIndex = 11
        Me.txt_sifra.Visible = False
        '
        'lbl_sifra
        '
        Me.lbl_sifra.AutoEllipsis = True
        Me.lbl_sifra.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sifra.Location = New System.Drawing.Point(147, 88)
        Me.lbl_sifra.Name = "lbl_sifra"
        Me.lbl_sifra.Size = New System.Drawing.Size(242, 31)
        Me.lbl_sifra.TabIndex = 10
        Me.lbl_sifra.Text = "x 002345"
        Me.lbl_sifra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(8, 413)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat4.TabIndex = 38
        Me.lbl_stat4.Text = "xCijena (VPC):"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(8, 17)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat3.TabIndex = 0
        Me.lbl_stat3.Text = "x Naziv artikla:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(419, 145)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(135, 31)
        Me.lbl_stat2.TabIndex = 56
        Me.lbl_stat2.Text = "xJedinica mjere:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_jmj
        '
        Me.lbl_jmj.AutoEllipsis = True
        Me.lbl_jmj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_jmj.Location = New System.Drawing.Point(555, 145)
        Me.lbl_jmj.Name = "lbl_jmj"
        Me.lbl_jmj.Size = New System.Drawing.Size(198, 31)
        Me.lbl_jmj.TabIndex = 57
        Me.lbl_jmj.Text = "x kol"
        Me.lbl_jmj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_price_vpc
        '
        Me.lbl_price_vpc.AutoEllipsis = True
        Me.lbl_price_vpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_vpc.Location = New System.Drawing.Point(147, 413)
        Me.lbl_price_vpc.Name = "lbl_price_vpc"
        Me.lbl_price_vpc.Size = New System.Drawing.Size(135, 31)
        Me.lbl_price_vpc.TabIndex = 39
        Me.lbl_price_vpc.Text = "12345678"
        Me.lbl_price_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_name
        '
        Me.lbl_name.AutoEllipsis = True
        Me.lbl_name.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(151, 10)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(603, 40)
        Me.lbl_name.TabIndex = 2
        Me.lbl_name.Text = "x Kava s mlijekom velika do 25"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat10
        '
        Me.lbl_stat10.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat10.Location = New System.Drawing.Point(419, 219)
        Me.lbl_stat10.Name = "lbl_stat10"
        Me.lbl_stat10.Size = New System.Drawing.Size(135, 31)
        Me.lbl_stat10.TabIndex = 66
        Me.lbl_stat10.Text = "xGrupa artikala:"
        Me.lbl_stat10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat7
        '
        Me.lbl_stat7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat7.Location = New System.Drawing.Point(8, 333)
        Me.lbl_stat7.Name = "lbl_stat7"
        Me.lbl_stat7.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat7.TabIndex = 27
        Me.lbl_stat7.Text = "xPDV Grupa:"
        Me.lbl_stat7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_opt_F
        '
        Me.lab_opt_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_opt_F.ForeColor = System.Drawing.Color.Gold
        Me.lab_opt_F.Location = New System.Drawing.Point(0, 625)
        Me.lab_opt_F.Name = "lab_opt_F"
        Me.lab_opt_F.Size = New System.Drawing.Size(876, 26)
        Me.lab_opt_F.TabIndex = 90
        Me.lab_opt_F.Text = "x  ENTER - Nastavak    ESC - Izlaz"
        Me.lab_opt_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_price_vpc
        '
        Me.txt_price_vpc.BackColor = System.Drawing.Color.White
        Me.txt_price_vpc.ForeColor = System.Drawing.Color.Black
        Me.txt_price_vpc.Location = New System.Drawing.Point(152, 414)
        Me.txt_price_vpc.MaxLength = 12
        Me.txt_price_vpc.Name = "txt_price_vpc"
        Me.txt_price_vpc.Size = New System.Drawing.Size(124, 30)
        Me.txt_price_vpc.TabIndex = 40
        '
        'txt_name
        '
        Me.txt_name.BackColor = System.Drawing.Color.White
        Me.txt_name.ForeColor = System.Drawing.Color.Black
        Me.txt_name.Location = New System.Drawing.Point(152, 14)
        Me.txt_name.MaxLength = 50
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(597, 30)
        Me.txt_name.TabIndex = 1
        Me.txt_name.Visible = False
        '
        'txt_jmj
        '
        Me.txt_jmj.BackColor = System.Drawing.Color.White
        Me.txt_jmj.ForeColor = System.Drawing.Color.Black
        Me.txt_jmj.Location = New System.Drawing.Point(560, 146)
        Me.txt_jmj.MaxLength = 5
        Me.txt_jmj.Name = "txt_jmj"
        Me.txt_jmj.Size = New System.Drawing.Size(187, 30)
        Me.txt_jmj.TabIndex = 58
        Me.txt_jmj.Visible = False
        '
        'lbl_articleGroup
        '
        Me.lbl_articleGroup.AutoEllipsis = True
        Me.lbl_articleGroup.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_articleGroup.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_articleGroup.Location = New System.Drawing.Point(555, 219)
        Me.lbl_articleGroup.Name = "lbl_articleGroup"
        Me.lbl_articleGroup.Size = New System.Drawing.Size(198, 31)
        Me.lbl_articleGroup.TabIndex = 67
        Me.lbl_articleGroup.Text = "x 23,56"
        Me.lbl_articleGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_articleGroup
        '
        Me.txt_articleGroup.BackColor = System.Drawing.Color.White
        Me.txt_articleGroup.ForeColor = System.Drawing.Color.Black
        Me.txt_articleGroup.Location = New System.Drawing.Point(560, 220)
        Me.txt_articleGroup.MaxLength = 25
        Me.txt_articleGroup.Name = "txt_articleGroup"
        Me.txt_articleGroup.ReadOnly = True
        Me.txt_articleGroup.Size = New System.Drawing.Size(187, 30)
        Me.txt_articleGroup.TabIndex = 68
        '
        'lbl_PDV
        '
        Me.lbl_PDV.AutoEllipsis = True
        Me.lbl_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_PDV.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_PDV.Location = New System.Drawing.Point(147, 333)
        Me.lbl_PDV.Name = "lbl_PDV"
        Me.lbl_PDV.Size = New System.Drawing.Size(135, 31)
        Me.lbl_PDV.TabIndex = 28
        Me.lbl_PDV.Text = "x 23,56"
        Me.lbl_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_PDV
        '
        Me.txt_PDV.BackColor = System.Drawing.Color.White
        Me.txt_PDV.ForeColor = System.Drawing.Color.Black
        Me.txt_PDV.Location = New System.Drawing.Point(152, 334)
        Me.txt_PDV.MaxLength = 25
        Me.txt_PDV.Name = "txt_PDV"
        Me.txt_PDV.ReadOnly = True
        Me.txt_PDV.Size = New System.Drawing.Size(124, 30)
        Me.txt_PDV.TabIndex = 29
        Me.txt_PDV.Text = "xPDV (45%)"
        '
        'lbl_articleGroup_ID
        '
        Me.lbl_articleGroup_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_articleGroup_ID.Location = New System.Drawing.Point(408, 219)
        Me.lbl_articleGroup_ID.Name = "lbl_articleGroup_ID"
        Me.lbl_articleGroup_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_articleGroup_ID.TabIndex = 65
        Me.lbl_articleGroup_ID.Text = "1"
        Me.lbl_articleGroup_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_articleGroup_ID.Visible = False
        '
        'lbl_PDV_ID
        '
        Me.lbl_PDV_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_PDV_ID.Location = New System.Drawing.Point(317, 370)
        Me.lbl_PDV_ID.Name = "lbl_PDV_ID"
        Me.lbl_PDV_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_PDV_ID.TabIndex = 35
        Me.lbl_PDV_ID.Text = "2"
        Me.lbl_PDV_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_PDV_ID.Visible = False
        '
        'lbl_PDV_postotak
        '
        Me.lbl_PDV_postotak.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_PDV_postotak.Location = New System.Drawing.Point(328, 370)
        Me.lbl_PDV_postotak.Name = "lbl_PDV_postotak"
        Me.lbl_PDV_postotak.Size = New System.Drawing.Size(10, 31)
        Me.lbl_PDV_postotak.TabIndex = 36
        Me.lbl_PDV_postotak.Text = "1"
        Me.lbl_PDV_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_PDV_postotak.Visible = False
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.ForeColor = System.Drawing.Color.White
        Appearance28.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance28
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(716, 573)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance29
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_Cancel.TabIndex = 95
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance7
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(560, 573)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance8
        Me.UltraButton_OK.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_OK.TabIndex = 94
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance9
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(92, 573)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance10
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_Keyboard.TabIndex = 91
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance11
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(248, 573)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance12
        Me.UltraButton_down.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_down.TabIndex = 92
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Gray
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance13
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(404, 573)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance14
        Me.UltraButton_up.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_up.TabIndex = 93
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Grupa_PDV_Clear
        '
        Me.UltraButton_Grupa_PDV_Clear.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Grupa_PDV_Clear.Appearance = Appearance15
        Me.UltraButton_Grupa_PDV_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Grupa_PDV_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Grupa_PDV_Clear.Location = New System.Drawing.Point(343, 334)
        Me.UltraButton_Grupa_PDV_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Grupa_PDV_Clear.Name = "UltraButton_Grupa_PDV_Clear"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Grupa_PDV_Clear.PressedAppearance = Appearance16
        Me.UltraButton_Grupa_PDV_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_Grupa_PDV_Clear.TabIndex = 31
        Me.UltraButton_Grupa_PDV_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Grupa_PDV_Select
        '
        Me.UltraButton_Grupa_PDV_Select.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Grupa_PDV_Select.Appearance = Appearance17
        Me.UltraButton_Grupa_PDV_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Grupa_PDV_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Grupa_PDV_Select.Location = New System.Drawing.Point(285, 334)
        Me.UltraButton_Grupa_PDV_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Grupa_PDV_Select.Name = "UltraButton_Grupa_PDV_Select"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Grupa_PDV_Select.PressedAppearance = Appearance18
        Me.UltraButton_Grupa_PDV_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_Grupa_PDV_Select.TabIndex = 30
        Me.UltraButton_Grupa_PDV_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Grupa_Artikala_Clear
        '
        Me.UltraButton_Grupa_Artikala_Clear.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Grupa_Artikala_Clear.Appearance = Appearance23
        Me.UltraButton_Grupa_Artikala_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Grupa_Artikala_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Grupa_Artikala_Clear.Location = New System.Drawing.Point(815, 219)
        Me.UltraButton_Grupa_Artikala_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Grupa_Artikala_Clear.Name = "UltraButton_Grupa_Artikala_Clear"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Grupa_Artikala_Clear.PressedAppearance = Appearance24
        Me.UltraButton_Grupa_Artikala_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_Grupa_Artikala_Clear.TabIndex = 70
        Me.UltraButton_Grupa_Artikala_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Grupa_Artikala_Select
        '
        Me.UltraButton_Grupa_Artikala_Select.AcceptsFocus = False
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.ForeColor = System.Drawing.Color.White
        Appearance47.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Grupa_Artikala_Select.Appearance = Appearance47
        Me.UltraButton_Grupa_Artikala_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Grupa_Artikala_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Grupa_Artikala_Select.Location = New System.Drawing.Point(756, 219)
        Me.UltraButton_Grupa_Artikala_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Grupa_Artikala_Select.Name = "UltraButton_Grupa_Artikala_Select"
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Grupa_Artikala_Select.PressedAppearance = Appearance48
        Me.UltraButton_Grupa_Artikala_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_Grupa_Artikala_Select.TabIndex = 69
        Me.UltraButton_Grupa_Artikala_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat14
        '
        Me.lbl_stat14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat14.Location = New System.Drawing.Point(8, 159)
        Me.lbl_stat14.Name = "lbl_stat14"
        Me.lbl_stat14.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat14.TabIndex = 17
        Me.lbl_stat14.Text = "xBar code:"
        Me.lbl_stat14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_barcode
        '
        Me.lbl_barcode.AutoEllipsis = True
        Me.lbl_barcode.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_barcode.Location = New System.Drawing.Point(147, 159)
        Me.lbl_barcode.Name = "lbl_barcode"
        Me.lbl_barcode.Size = New System.Drawing.Size(242, 31)
        Me.lbl_barcode.TabIndex = 18
        Me.lbl_barcode.Text = "123456789012345678"
        Me.lbl_barcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_barcode
        '
        Me.txt_barcode.BackColor = System.Drawing.Color.White
        Me.txt_barcode.ForeColor = System.Drawing.Color.Black
        Me.txt_barcode.Location = New System.Drawing.Point(152, 160)
        Me.txt_barcode.MaxLength = 30
        Me.txt_barcode.Name = "txt_barcode"
        Me.txt_barcode.Size = New System.Drawing.Size(187, 30)
        Me.txt_barcode.TabIndex = 19
        Me.txt_barcode.Text = "123456789012345678"
        Me.txt_barcode.Visible = False
        '
        'txt_artikal_aktivan
        '
        Me.txt_artikal_aktivan.BackColor = System.Drawing.Color.White
        Me.txt_artikal_aktivan.ForeColor = System.Drawing.Color.Black
        Me.txt_artikal_aktivan.Location = New System.Drawing.Point(152, 55)
        Me.txt_artikal_aktivan.MaxLength = 1
        Me.txt_artikal_aktivan.Name = "txt_artikal_aktivan"
        Me.txt_artikal_aktivan.Size = New System.Drawing.Size(124, 30)
        Me.txt_artikal_aktivan.TabIndex = 6
        '
        'UltraButton_artikal_aktivan_NE
        '
        Me.UltraButton_artikal_aktivan_NE.AcceptsFocus = False
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_artikal_aktivan_NE.Appearance = Appearance35
        Me.UltraButton_artikal_aktivan_NE.Location = New System.Drawing.Point(343, 54)
        Me.UltraButton_artikal_aktivan_NE.Name = "UltraButton_artikal_aktivan_NE"
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_artikal_aktivan_NE.PressedAppearance = Appearance36
        Me.UltraButton_artikal_aktivan_NE.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_artikal_aktivan_NE.TabIndex = 8
        Me.UltraButton_artikal_aktivan_NE.Text = "xNE"
        Me.UltraButton_artikal_aktivan_NE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_artikal_aktivan_NE.Visible = False
        '
        'UltraButton_artikal_aktivan_DA
        '
        Me.UltraButton_artikal_aktivan_DA.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_artikal_aktivan_DA.Appearance = Appearance25
        Me.UltraButton_artikal_aktivan_DA.Location = New System.Drawing.Point(285, 54)
        Me.UltraButton_artikal_aktivan_DA.Name = "UltraButton_artikal_aktivan_DA"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_artikal_aktivan_DA.PressedAppearance = Appearance26
        Me.UltraButton_artikal_aktivan_DA.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_artikal_aktivan_DA.TabIndex = 7
        Me.UltraButton_artikal_aktivan_DA.Text = "xDA"
        Me.UltraButton_artikal_aktivan_DA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_artikal_aktivan_DA.Visible = False
        '
        'lbl_stat13
        '
        Me.lbl_stat13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat13.Location = New System.Drawing.Point(8, 54)
        Me.lbl_stat13.Name = "lbl_stat13"
        Me.lbl_stat13.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat13.TabIndex = 4
        Me.lbl_stat13.Text = "xArtikal aktivan:"
        Me.lbl_stat13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_aktivan
        '
        Me.lbl_artikal_aktivan.AutoEllipsis = True
        Me.lbl_artikal_aktivan.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_aktivan.Location = New System.Drawing.Point(147, 54)
        Me.lbl_artikal_aktivan.Name = "lbl_artikal_aktivan"
        Me.lbl_artikal_aktivan.Size = New System.Drawing.Size(135, 31)
        Me.lbl_artikal_aktivan.TabIndex = 5
        Me.lbl_artikal_aktivan.Text = "xDA"
        Me.lbl_artikal_aktivan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat15
        '
        Me.lbl_stat15.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat15.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat15.Location = New System.Drawing.Point(419, 385)
        Me.lbl_stat15.Name = "lbl_stat15"
        Me.lbl_stat15.Size = New System.Drawing.Size(135, 31)
        Me.lbl_stat15.TabIndex = 87
        Me.lbl_stat15.Text = "xOpis artikla:"
        Me.lbl_stat15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_opis
        '
        Me.txt_opis.BackColor = System.Drawing.Color.White
        Me.txt_opis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_opis.ForeColor = System.Drawing.Color.Black
        Me.txt_opis.Location = New System.Drawing.Point(423, 420)
        Me.txt_opis.MaxLength = 300
        Me.txt_opis.Multiline = True
        Me.txt_opis.Name = "txt_opis"
        Me.txt_opis.Size = New System.Drawing.Size(439, 68)
        Me.txt_opis.TabIndex = 89
        '
        'lbl_opis
        '
        Me.lbl_opis.AutoEllipsis = True
        Me.lbl_opis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_opis.Location = New System.Drawing.Point(418, 420)
        Me.lbl_opis.Name = "lbl_opis"
        Me.lbl_opis.Size = New System.Drawing.Size(451, 75)
        Me.lbl_opis.TabIndex = 88
        '
        'Barcode_RacunNr
        '
        Me.Barcode_RacunNr.BackColor = System.Drawing.Color.White
        Me.Barcode_RacunNr.BarcodeHeightInch = New Decimal(New Integer() {333, 0, 0, 196608})
        Me.Barcode_RacunNr.BarcodeHeightMilli = New Decimal(New Integer() {8467, 0, 0, 196608})
        Me.Barcode_RacunNr.BarcodeWidthInch = New Decimal(New Integer() {1115, 0, 0, 196608})
        Me.Barcode_RacunNr.BarcodeWidthMilli = New Decimal(New Integer() {28310, 0, 0, 196608})
        Me.Barcode_RacunNr.BarRatio = 3.0R
        Me.Barcode_RacunNr.BoundaryZoneX = 100
        Me.Barcode_RacunNr.BoundaryZoneXInch = New Decimal(New Integer() {69, 0, 0, 196608})
        Me.Barcode_RacunNr.BoundaryZoneXMilli = New Decimal(New Integer() {1764, 0, 0, 196608})
        Me.Barcode_RacunNr.BoundaryZoneY = 50
        Me.Barcode_RacunNr.BoundaryZoneYInch = New Decimal(New Integer() {35, 0, 0, 196608})
        Me.Barcode_RacunNr.BoundaryZoneYMilli = New Decimal(New Integer() {882, 0, 0, 196608})
        Me.Barcode_RacunNr.DisplayText = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeDisplayText.ShowText
        Me.Barcode_RacunNr.Enabled = False
        Me.Barcode_RacunNr.ForeColor = System.Drawing.Color.Black
        Me.Barcode_RacunNr.Location = New System.Drawing.Point(757, 13)
        Me.Barcode_RacunNr.Margin = New System.Windows.Forms.Padding(8, 9, 8, 9)
        Me.Barcode_RacunNr.Name = "Barcode_RacunNr"
        Me.Barcode_RacunNr.NarrowBarWidthInch = New Decimal(New Integer() {14, 0, 0, 196608})
        Me.Barcode_RacunNr.NarrowBarWidthMilli = New Decimal(New Integer() {353, 0, 0, 196608})
        Me.Barcode_RacunNr.PreviousRotation = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeRotation.Normal
        Me.Barcode_RacunNr.Size = New System.Drawing.Size(107, 32)
        Me.Barcode_RacunNr.TabIndex = 3
        Me.Barcode_RacunNr.TextDistanceInch = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Barcode_RacunNr.TextDistanceMilli = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Barcode_RacunNr.TextFilter = Nothing
        Me.Barcode_RacunNr.Visible = False
        '
        'picbox_barcode_empty
        '
        Me.picbox_barcode_empty.Image = My.Resources.Resources.img_barcode_empty_170_x_46
        Me.picbox_barcode_empty.Location = New System.Drawing.Point(756, 13)
        Me.picbox_barcode_empty.Name = "picbox_barcode_empty"
        Me.picbox_barcode_empty.Size = New System.Drawing.Size(106, 32)
        Me.picbox_barcode_empty.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picbox_barcode_empty.TabIndex = 84
        Me.picbox_barcode_empty.TabStop = False
        Me.picbox_barcode_empty.Visible = False
        '
        'UltraButton_index_color_Clear
        '
        Me.UltraButton_index_color_Clear.AcceptsFocus = False
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.ForeColor = System.Drawing.Color.White
        Appearance37.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_index_color_Clear.Appearance = Appearance37
        Me.UltraButton_index_color_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_index_color_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_index_color_Clear.Location = New System.Drawing.Point(815, 258)
        Me.UltraButton_index_color_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_index_color_Clear.Name = "UltraButton_index_color_Clear"
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_index_color_Clear.PressedAppearance = Appearance38
        Me.UltraButton_index_color_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_index_color_Clear.TabIndex = 77
        Me.UltraButton_index_color_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_index_color_Select
        '
        Me.UltraButton_index_color_Select.AcceptsFocus = False
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.White
        Appearance39.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_index_color_Select.Appearance = Appearance39
        Me.UltraButton_index_color_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_index_color_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_index_color_Select.Location = New System.Drawing.Point(756, 258)
        Me.UltraButton_index_color_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_index_color_Select.Name = "UltraButton_index_color_Select"
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_index_color_Select.PressedAppearance = Appearance40
        Me.UltraButton_index_color_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_index_color_Select.TabIndex = 76
        Me.UltraButton_index_color_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_index_color
        '
        Me.txt_index_color.BackColor = System.Drawing.Color.White
        Me.txt_index_color.ForeColor = System.Drawing.Color.Black
        Me.txt_index_color.Location = New System.Drawing.Point(603, 259)
        Me.txt_index_color.MaxLength = 25
        Me.txt_index_color.Name = "txt_index_color"
        Me.txt_index_color.ReadOnly = True
        Me.txt_index_color.Size = New System.Drawing.Size(144, 30)
        Me.txt_index_color.TabIndex = 75
        '
        'lbl_index_color
        '
        Me.lbl_index_color.AutoEllipsis = True
        Me.lbl_index_color.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_index_color.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_index_color.Location = New System.Drawing.Point(601, 258)
        Me.lbl_index_color.Name = "lbl_index_color"
        Me.lbl_index_color.Size = New System.Drawing.Size(152, 31)
        Me.lbl_index_color.TabIndex = 74
        Me.lbl_index_color.Text = "x 23,56"
        Me.lbl_index_color.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat18
        '
        Me.lbl_stat18.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat18.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat18.Location = New System.Drawing.Point(419, 258)
        Me.lbl_stat18.Name = "lbl_stat18"
        Me.lbl_stat18.Size = New System.Drawing.Size(135, 31)
        Me.lbl_stat18.TabIndex = 72
        Me.lbl_stat18.Text = "xBoja botuna:"
        Me.lbl_stat18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_index_size_Select
        '
        Me.UltraButton_index_size_Select.AcceptsFocus = False
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_index_size_Select.Appearance = Appearance41
        Me.UltraButton_index_size_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_index_size_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_index_size_Select.Location = New System.Drawing.Point(756, 294)
        Me.UltraButton_index_size_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_index_size_Select.Name = "UltraButton_index_size_Select"
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_index_size_Select.PressedAppearance = Appearance42
        Me.UltraButton_index_size_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_index_size_Select.TabIndex = 82
        Me.UltraButton_index_size_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_index_size
        '
        Me.txt_index_size.BackColor = System.Drawing.Color.White
        Me.txt_index_size.ForeColor = System.Drawing.Color.Black
        Me.txt_index_size.Location = New System.Drawing.Point(560, 295)
        Me.txt_index_size.MaxLength = 25
        Me.txt_index_size.Name = "txt_index_size"
        Me.txt_index_size.ReadOnly = True
        Me.txt_index_size.Size = New System.Drawing.Size(187, 30)
        Me.txt_index_size.TabIndex = 81
        '
        'lbl_index_size
        '
        Me.lbl_index_size.AutoEllipsis = True
        Me.lbl_index_size.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_index_size.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_index_size.Location = New System.Drawing.Point(555, 294)
        Me.lbl_index_size.Name = "lbl_index_size"
        Me.lbl_index_size.Size = New System.Drawing.Size(198, 31)
        Me.lbl_index_size.TabIndex = 80
        Me.lbl_index_size.Text = "x 23,56"
        Me.lbl_index_size.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat19
        '
        Me.lbl_stat19.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat19.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat19.Location = New System.Drawing.Point(419, 294)
        Me.lbl_stat19.Name = "lbl_stat19"
        Me.lbl_stat19.Size = New System.Drawing.Size(135, 31)
        Me.lbl_stat19.TabIndex = 79
        Me.lbl_stat19.Text = "xVelicina botuna:"
        Me.lbl_stat19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_index_color_nr
        '
        Me.lbl_index_color_nr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_index_color_nr.Location = New System.Drawing.Point(408, 258)
        Me.lbl_index_color_nr.Name = "lbl_index_color_nr"
        Me.lbl_index_color_nr.Size = New System.Drawing.Size(10, 31)
        Me.lbl_index_color_nr.TabIndex = 71
        Me.lbl_index_color_nr.Text = "1"
        Me.lbl_index_color_nr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_index_color_nr.Visible = False
        '
        'lbl_index_size_nr
        '
        Me.lbl_index_size_nr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_index_size_nr.Location = New System.Drawing.Point(408, 294)
        Me.lbl_index_size_nr.Name = "lbl_index_size_nr"
        Me.lbl_index_size_nr.Size = New System.Drawing.Size(10, 31)
        Me.lbl_index_size_nr.TabIndex = 78
        Me.lbl_index_size_nr.Text = "1"
        Me.lbl_index_size_nr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_index_size_nr.Visible = False
        '
        'UltraButton_index_size_Clear
        '
        Me.UltraButton_index_size_Clear.AcceptsFocus = False
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.ForeColor = System.Drawing.Color.White
        Appearance43.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_index_size_Clear.Appearance = Appearance43
        Me.UltraButton_index_size_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_index_size_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_index_size_Clear.Location = New System.Drawing.Point(815, 294)
        Me.UltraButton_index_size_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_index_size_Clear.Name = "UltraButton_index_size_Clear"
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_index_size_Clear.PressedAppearance = Appearance44
        Me.UltraButton_index_size_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_index_size_Clear.TabIndex = 83
        Me.UltraButton_index_size_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat20
        '
        Me.lbl_stat20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat20.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat20.Location = New System.Drawing.Point(8, 373)
        Me.lbl_stat20.Name = "lbl_stat20"
        Me.lbl_stat20.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat20.TabIndex = 32
        Me.lbl_stat20.Text = "xMarza (%):"
        Me.lbl_stat20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_marza
        '
        Me.txt_marza.BackColor = System.Drawing.Color.White
        Me.txt_marza.ForeColor = System.Drawing.Color.Black
        Me.txt_marza.Location = New System.Drawing.Point(152, 374)
        Me.txt_marza.MaxLength = 7
        Me.txt_marza.Name = "txt_marza"
        Me.txt_marza.Size = New System.Drawing.Size(124, 30)
        Me.txt_marza.TabIndex = 34
        '
        'lbl_marza
        '
        Me.lbl_marza.AutoEllipsis = True
        Me.lbl_marza.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_marza.Location = New System.Drawing.Point(147, 373)
        Me.lbl_marza.Name = "lbl_marza"
        Me.lbl_marza.Size = New System.Drawing.Size(135, 31)
        Me.lbl_marza.TabIndex = 33
        Me.lbl_marza.Text = "12345678"
        Me.lbl_marza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat21
        '
        Me.lbl_stat21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat21.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat21.Location = New System.Drawing.Point(8, 453)
        Me.lbl_stat21.Name = "lbl_stat21"
        Me.lbl_stat21.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat21.TabIndex = 41
        Me.lbl_stat21.Text = "x Cijena (MPC):"
        Me.lbl_stat21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_price_mpc
        '
        Me.txt_price_mpc.BackColor = System.Drawing.Color.White
        Me.txt_price_mpc.ForeColor = System.Drawing.Color.Black
        Me.txt_price_mpc.Location = New System.Drawing.Point(152, 454)
        Me.txt_price_mpc.MaxLength = 7
        Me.txt_price_mpc.Name = "txt_price_mpc"
        Me.txt_price_mpc.Size = New System.Drawing.Size(124, 30)
        Me.txt_price_mpc.TabIndex = 43
        '
        'lbl_price_mpc
        '
        Me.lbl_price_mpc.AutoEllipsis = True
        Me.lbl_price_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_mpc.Location = New System.Drawing.Point(147, 453)
        Me.lbl_price_mpc.Name = "lbl_price_mpc"
        Me.lbl_price_mpc.Size = New System.Drawing.Size(135, 31)
        Me.lbl_price_mpc.TabIndex = 42
        Me.lbl_price_mpc.Text = "12345678"
        Me.lbl_price_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat22
        '
        Me.lbl_stat22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat22.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat22.Location = New System.Drawing.Point(8, 489)
        Me.lbl_stat22.Name = "lbl_stat22"
        Me.lbl_stat22.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat22.TabIndex = 44
        Me.lbl_stat22.Text = "x Cijena 2 (MPC):"
        Me.lbl_stat22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_price_2_mpc
        '
        Me.txt_price_2_mpc.BackColor = System.Drawing.Color.White
        Me.txt_price_2_mpc.ForeColor = System.Drawing.Color.Black
        Me.txt_price_2_mpc.Location = New System.Drawing.Point(152, 490)
        Me.txt_price_2_mpc.MaxLength = 7
        Me.txt_price_2_mpc.Name = "txt_price_2_mpc"
        Me.txt_price_2_mpc.Size = New System.Drawing.Size(124, 30)
        Me.txt_price_2_mpc.TabIndex = 46
        '
        'lbl_price_2_mpc
        '
        Me.lbl_price_2_mpc.AutoEllipsis = True
        Me.lbl_price_2_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_2_mpc.Location = New System.Drawing.Point(147, 489)
        Me.lbl_price_2_mpc.Name = "lbl_price_2_mpc"
        Me.lbl_price_2_mpc.Size = New System.Drawing.Size(135, 31)
        Me.lbl_price_2_mpc.TabIndex = 45
        Me.lbl_price_2_mpc.Text = "12345678"
        Me.lbl_price_2_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat23
        '
        Me.lbl_stat23.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat23.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat23.Location = New System.Drawing.Point(8, 525)
        Me.lbl_stat23.Name = "lbl_stat23"
        Me.lbl_stat23.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat23.TabIndex = 47
        Me.lbl_stat23.Text = "x Cijena 3 (MPC):"
        Me.lbl_stat23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_price_3_mpc
        '
        Me.txt_price_3_mpc.BackColor = System.Drawing.Color.White
        Me.txt_price_3_mpc.ForeColor = System.Drawing.Color.Black
        Me.txt_price_3_mpc.Location = New System.Drawing.Point(152, 526)
        Me.txt_price_3_mpc.MaxLength = 7
        Me.txt_price_3_mpc.Name = "txt_price_3_mpc"
        Me.txt_price_3_mpc.Size = New System.Drawing.Size(124, 30)
        Me.txt_price_3_mpc.TabIndex = 49
        '
        'lbl_price_3_mpc
        '
        Me.lbl_price_3_mpc.AutoEllipsis = True
        Me.lbl_price_3_mpc.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_3_mpc.Location = New System.Drawing.Point(147, 525)
        Me.lbl_price_3_mpc.Name = "lbl_price_3_mpc"
        Me.lbl_price_3_mpc.Size = New System.Drawing.Size(135, 31)
        Me.lbl_price_3_mpc.TabIndex = 48
        Me.lbl_price_3_mpc.Text = "12345678"
        Me.lbl_price_3_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat29
        '
        Me.lbl_stat29.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat29.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat29.Location = New System.Drawing.Point(8, 294)
        Me.lbl_stat29.Name = "lbl_stat29"
        Me.lbl_stat29.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat29.TabIndex = 24
        Me.lbl_stat29.Text = "x Pov. naknada:"
        Me.lbl_stat29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_povratna_naknada
        '
        Me.txt_povratna_naknada.BackColor = System.Drawing.Color.White
        Me.txt_povratna_naknada.ForeColor = System.Drawing.Color.Black
        Me.txt_povratna_naknada.Location = New System.Drawing.Point(152, 295)
        Me.txt_povratna_naknada.MaxLength = 12
        Me.txt_povratna_naknada.Name = "txt_povratna_naknada"
        Me.txt_povratna_naknada.Size = New System.Drawing.Size(187, 30)
        Me.txt_povratna_naknada.TabIndex = 26
        '
        'lbl_povratna_naknada
        '
        Me.lbl_povratna_naknada.AutoEllipsis = True
        Me.lbl_povratna_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_povratna_naknada.Location = New System.Drawing.Point(147, 294)
        Me.lbl_povratna_naknada.Name = "lbl_povratna_naknada"
        Me.lbl_povratna_naknada.Size = New System.Drawing.Size(242, 31)
        Me.lbl_povratna_naknada.TabIndex = 25
        Me.lbl_povratna_naknada.Text = "12345678"
        Me.lbl_povratna_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kategorija_ID
        '
        Me.lbl_kategorija_ID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kategorija_ID.Location = New System.Drawing.Point(408, 183)
        Me.lbl_kategorija_ID.Name = "lbl_kategorija_ID"
        Me.lbl_kategorija_ID.Size = New System.Drawing.Size(10, 31)
        Me.lbl_kategorija_ID.TabIndex = 60
        Me.lbl_kategorija_ID.Text = "2"
        Me.lbl_kategorija_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_kategorija_ID.Visible = False
        '
        'txt_kategorija
        '
        Me.txt_kategorija.BackColor = System.Drawing.Color.White
        Me.txt_kategorija.ForeColor = System.Drawing.Color.Black
        Me.txt_kategorija.Location = New System.Drawing.Point(560, 184)
        Me.txt_kategorija.MaxLength = 25
        Me.txt_kategorija.Name = "txt_kategorija"
        Me.txt_kategorija.ReadOnly = True
        Me.txt_kategorija.Size = New System.Drawing.Size(187, 30)
        Me.txt_kategorija.TabIndex = 63
        Me.txt_kategorija.Text = "xUsluga"
        '
        'lbl_kategorija
        '
        Me.lbl_kategorija.AutoEllipsis = True
        Me.lbl_kategorija.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kategorija.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_kategorija.Location = New System.Drawing.Point(555, 183)
        Me.lbl_kategorija.Name = "lbl_kategorija"
        Me.lbl_kategorija.Size = New System.Drawing.Size(198, 31)
        Me.lbl_kategorija.TabIndex = 62
        Me.lbl_kategorija.Text = "x 23,56"
        Me.lbl_kategorija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat31
        '
        Me.lbl_stat31.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat31.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat31.Location = New System.Drawing.Point(419, 183)
        Me.lbl_stat31.Name = "lbl_stat31"
        Me.lbl_stat31.Size = New System.Drawing.Size(135, 31)
        Me.lbl_stat31.TabIndex = 61
        Me.lbl_stat31.Text = "xKategorija:"
        Me.lbl_stat31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_kategorija_Select
        '
        Me.UltraButton_kategorija_Select.AcceptsFocus = False
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.FontData.BoldAsString = "True"
        Appearance49.ForeColor = System.Drawing.Color.White
        Appearance49.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_kategorija_Select.Appearance = Appearance49
        Me.UltraButton_kategorija_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_kategorija_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_kategorija_Select.Location = New System.Drawing.Point(756, 183)
        Me.UltraButton_kategorija_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_kategorija_Select.Name = "UltraButton_kategorija_Select"
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_kategorija_Select.PressedAppearance = Appearance50
        Me.UltraButton_kategorija_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_kategorija_Select.TabIndex = 64
        Me.UltraButton_kategorija_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_JMJ_Select
        '
        Me.UltraButton_JMJ_Select.AcceptsFocus = False
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.ForeColor = System.Drawing.Color.White
        Appearance45.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance45.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_JMJ_Select.Appearance = Appearance45
        Me.UltraButton_JMJ_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_JMJ_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_JMJ_Select.Location = New System.Drawing.Point(756, 145)
        Me.UltraButton_JMJ_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_JMJ_Select.Name = "UltraButton_JMJ_Select"
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_JMJ_Select.PressedAppearance = Appearance46
        Me.UltraButton_JMJ_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_JMJ_Select.TabIndex = 59
        Me.UltraButton_JMJ_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_TouchScreenGrupe
        '
        Me.lbl_TouchScreenGrupe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_TouchScreenGrupe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_TouchScreenGrupe.ForeColor = System.Drawing.Color.White
        Me.lbl_TouchScreenGrupe.Location = New System.Drawing.Point(554, 329)
        Me.lbl_TouchScreenGrupe.Name = "lbl_TouchScreenGrupe"
        Me.lbl_TouchScreenGrupe.Size = New System.Drawing.Size(199, 47)
        Me.lbl_TouchScreenGrupe.TabIndex = 85
        Me.lbl_TouchScreenGrupe.Text = "xTouch Screen grupe:"
        '
        'lbl_stat32
        '
        Me.lbl_stat32.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_stat32.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat32.Location = New System.Drawing.Point(419, 330)
        Me.lbl_stat32.Name = "lbl_stat32"
        Me.lbl_stat32.Size = New System.Drawing.Size(135, 46)
        Me.lbl_stat32.TabIndex = 84
        Me.lbl_stat32.Text = "xTouch Screen grupe:"
        '
        'UltraButton_TSGroup_Select
        '
        Me.UltraButton_TSGroup_Select.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_TSGroup_Select.Appearance = Appearance27
        Me.UltraButton_TSGroup_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_TSGroup_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_TSGroup_Select.Location = New System.Drawing.Point(756, 330)
        Me.UltraButton_TSGroup_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_TSGroup_Select.Name = "UltraButton_TSGroup_Select"
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TSGroup_Select.PressedAppearance = Appearance51
        Me.UltraButton_TSGroup_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_TSGroup_Select.TabIndex = 86
        Me.UltraButton_TSGroup_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak_Naljepnice
        '
        Me.UltraButton_Tisak_Naljepnice.AcceptsFocus = False
        Me.UltraButton_Tisak_Naljepnice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak_Naljepnice.Appearance = Appearance52
        Me.UltraButton_Tisak_Naljepnice.Location = New System.Drawing.Point(560, 573)
        Me.UltraButton_Tisak_Naljepnice.Name = "UltraButton_Tisak_Naljepnice"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak_Naljepnice.PressedAppearance = Appearance30
        Me.UltraButton_Tisak_Naljepnice.ShowOutline = False
        Me.UltraButton_Tisak_Naljepnice.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_Tisak_Naljepnice.TabIndex = 93
        Me.UltraButton_Tisak_Naljepnice.Text = "xTisak"
        Me.UltraButton_Tisak_Naljepnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_index_color_color
        '
        Me.lbl_index_color_color.BackColor = System.Drawing.Color.Silver
        Me.lbl_index_color_color.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_index_color_color.Location = New System.Drawing.Point(561, 259)
        Me.lbl_index_color_color.Name = "lbl_index_color_color"
        Me.lbl_index_color_color.Size = New System.Drawing.Size(34, 30)
        Me.lbl_index_color_color.TabIndex = 73
        Me.lbl_index_color_color.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat33
        '
        Me.lbl_stat33.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat33.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat33.Location = New System.Drawing.Point(419, 69)
        Me.lbl_stat33.Name = "lbl_stat33"
        Me.lbl_stat33.Size = New System.Drawing.Size(194, 31)
        Me.lbl_stat33.TabIndex = 50
        Me.lbl_stat33.Text = "x Min.kol. na skladistu:"
        Me.lbl_stat33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_min_kol_skladiste
        '
        Me.txt_min_kol_skladiste.BackColor = System.Drawing.Color.White
        Me.txt_min_kol_skladiste.ForeColor = System.Drawing.Color.Black
        Me.txt_min_kol_skladiste.Location = New System.Drawing.Point(619, 70)
        Me.txt_min_kol_skladiste.MaxLength = 7
        Me.txt_min_kol_skladiste.Name = "txt_min_kol_skladiste"
        Me.txt_min_kol_skladiste.Size = New System.Drawing.Size(128, 30)
        Me.txt_min_kol_skladiste.TabIndex = 52
        '
        'lbl_min_kol_skladiste
        '
        Me.lbl_min_kol_skladiste.AutoEllipsis = True
        Me.lbl_min_kol_skladiste.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_min_kol_skladiste.Location = New System.Drawing.Point(614, 69)
        Me.lbl_min_kol_skladiste.Name = "lbl_min_kol_skladiste"
        Me.lbl_min_kol_skladiste.Size = New System.Drawing.Size(139, 31)
        Me.lbl_min_kol_skladiste.TabIndex = 51
        Me.lbl_min_kol_skladiste.Text = "12345678"
        Me.lbl_min_kol_skladiste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat34
        '
        Me.lbl_stat34.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat34.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat34.Location = New System.Drawing.Point(419, 105)
        Me.lbl_stat34.Name = "lbl_stat34"
        Me.lbl_stat34.Size = New System.Drawing.Size(194, 31)
        Me.lbl_stat34.TabIndex = 53
        Me.lbl_stat34.Text = "x Kalo:"
        Me.lbl_stat34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kalo
        '
        Me.txt_kalo.BackColor = System.Drawing.Color.White
        Me.txt_kalo.ForeColor = System.Drawing.Color.Black
        Me.txt_kalo.Location = New System.Drawing.Point(619, 106)
        Me.txt_kalo.MaxLength = 7
        Me.txt_kalo.Name = "txt_kalo"
        Me.txt_kalo.Size = New System.Drawing.Size(128, 30)
        Me.txt_kalo.TabIndex = 55
        '
        'lbl_kalo
        '
        Me.lbl_kalo.AutoEllipsis = True
        Me.lbl_kalo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kalo.Location = New System.Drawing.Point(614, 105)
        Me.lbl_kalo.Name = "lbl_kalo"
        Me.lbl_kalo.Size = New System.Drawing.Size(139, 31)
        Me.lbl_kalo.TabIndex = 54
        Me.lbl_kalo.Text = "12345678"
        Me.lbl_kalo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Sifra_KPD_Select
        '
        Me.UltraButton_Sifra_KPD_Select.AcceptsFocus = False
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.ForeColor = System.Drawing.Color.White
        Appearance32.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Sifra_KPD_Select.Appearance = Appearance32
        Me.UltraButton_Sifra_KPD_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Sifra_KPD_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Sifra_KPD_Select.Location = New System.Drawing.Point(285, 123)
        Me.UltraButton_Sifra_KPD_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Sifra_KPD_Select.Name = "UltraButton_Sifra_KPD_Select"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Sifra_KPD_Select.PressedAppearance = Appearance20
        Me.UltraButton_Sifra_KPD_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_Sifra_KPD_Select.TabIndex = 15
        Me.UltraButton_Sifra_KPD_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Sifra_KPD_Clear
        '
        Me.UltraButton_Sifra_KPD_Clear.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Sifra_KPD_Clear.Appearance = Appearance21
        Me.UltraButton_Sifra_KPD_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Sifra_KPD_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Sifra_KPD_Clear.Location = New System.Drawing.Point(343, 123)
        Me.UltraButton_Sifra_KPD_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Sifra_KPD_Clear.Name = "UltraButton_Sifra_KPD_Clear"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Sifra_KPD_Clear.PressedAppearance = Appearance22
        Me.UltraButton_Sifra_KPD_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_Sifra_KPD_Clear.TabIndex = 16
        Me.UltraButton_Sifra_KPD_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_sifra_kpd
        '
        Me.txt_sifra_kpd.BackColor = System.Drawing.Color.White
        Me.txt_sifra_kpd.ForeColor = System.Drawing.Color.Black
        Me.txt_sifra_kpd.Location = New System.Drawing.Point(152, 124)
        Me.txt_sifra_kpd.MaxLength = 25
        Me.txt_sifra_kpd.Name = "txt_sifra_kpd"
        Me.txt_sifra_kpd.ReadOnly = True
        Me.txt_sifra_kpd.Size = New System.Drawing.Size(124, 30)
        Me.txt_sifra_kpd.TabIndex = 14
        Me.txt_sifra_kpd.Text = "x22.22.22"
        '
        'lbl_sifra_kpd
        '
        Me.lbl_sifra_kpd.AutoEllipsis = True
        Me.lbl_sifra_kpd.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sifra_kpd.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_sifra_kpd.Location = New System.Drawing.Point(147, 123)
        Me.lbl_sifra_kpd.Name = "lbl_sifra_kpd"
        Me.lbl_sifra_kpd.Size = New System.Drawing.Size(135, 31)
        Me.lbl_sifra_kpd.TabIndex = 13
        Me.lbl_sifra_kpd.Text = "x 23,56"
        Me.lbl_sifra_kpd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat35
        '
        Me.lbl_stat35.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat35.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat35.Location = New System.Drawing.Point(8, 123)
        Me.lbl_stat35.Name = "lbl_stat35"
        Me.lbl_stat35.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat35.TabIndex = 12
        Me.lbl_stat35.Text = "xKPD sifra artikla:"
        Me.lbl_stat35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_PDV_type
        '
        Me.lbl_PDV_type.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_PDV_type.Location = New System.Drawing.Point(340, 370)
        Me.lbl_PDV_type.Name = "lbl_PDV_type"
        Me.lbl_PDV_type.Size = New System.Drawing.Size(10, 31)
        Me.lbl_PDV_type.TabIndex = 37
        Me.lbl_PDV_type.Text = "1"
        Me.lbl_PDV_type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_PDV_type.Visible = False
        '
        'lbl_stat36
        '
        Me.lbl_stat36.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.lbl_stat36.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat36.Location = New System.Drawing.Point(8, 192)
        Me.lbl_stat36.Name = "lbl_stat36"
        Me.lbl_stat36.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat36.TabIndex = 20
        Me.lbl_stat36.Text = "xDodatni Bar code:"
        Me.lbl_stat36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_BarCode_Select
        '
        Me.UltraButton_BarCode_Select.AcceptsFocus = False
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_BarCode_Select.Appearance = Appearance31
        Me.UltraButton_BarCode_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_BarCode_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_BarCode_Select.Location = New System.Drawing.Point(343, 192)
        Me.UltraButton_BarCode_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_BarCode_Select.Name = "UltraButton_BarCode_Select"
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BarCode_Select.PressedAppearance = Appearance53
        Me.UltraButton_BarCode_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_BarCode_Select.TabIndex = 22
        Me.UltraButton_BarCode_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_BarCode_Clear
        '
        Me.UltraButton_BarCode_Clear.AcceptsFocus = False
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance54.FontData.BoldAsString = "True"
        Appearance54.ForeColor = System.Drawing.Color.White
        Appearance54.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance54.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance54.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_BarCode_Clear.Appearance = Appearance54
        Me.UltraButton_BarCode_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_BarCode_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_BarCode_Clear.Location = New System.Drawing.Point(343, 228)
        Me.UltraButton_BarCode_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_BarCode_Clear.Name = "UltraButton_BarCode_Clear"
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BarCode_Clear.PressedAppearance = Appearance55
        Me.UltraButton_BarCode_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_BarCode_Clear.TabIndex = 23
        Me.UltraButton_BarCode_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_BarCode
        '
        Me.UltraGrid_BarCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_BarCode.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid_BarCode.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_BarCode.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_BarCode.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_BarCode.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_BarCode.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_BarCode.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_BarCode.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.UltraGrid_BarCode.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_BarCode.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraGrid_BarCode.DisplayLayout.Override.SelectedRowAppearance = Appearance33
        Me.UltraGrid_BarCode.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_BarCode.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_BarCode.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance34.BackColor = System.Drawing.Color.Black
        ScrollBarLook2.Appearance = Appearance34
        Me.UltraGrid_BarCode.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.UltraGrid_BarCode.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_BarCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_BarCode.Location = New System.Drawing.Point(152, 193)
        Me.UltraGrid_BarCode.Name = "UltraGrid_BarCode"
        Me.UltraGrid_BarCode.Size = New System.Drawing.Size(187, 96)
        Me.UltraGrid_BarCode.TabIndex = 21
        Me.UltraGrid_BarCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Osnovno_ARTIKLI_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(874, 652)
        Me.Controls.Add(Me.UltraGrid_BarCode)
        Me.Controls.Add(Me.UltraButton_BarCode_Select)
        Me.Controls.Add(Me.UltraButton_BarCode_Clear)
        Me.Controls.Add(Me.lbl_stat36)
        Me.Controls.Add(Me.lbl_PDV_type)
        Me.Controls.Add(Me.UltraButton_Sifra_KPD_Select)
        Me.Controls.Add(Me.UltraButton_Sifra_KPD_Clear)
        Me.Controls.Add(Me.txt_sifra_kpd)
        Me.Controls.Add(Me.lbl_sifra_kpd)
        Me.Controls.Add(Me.lbl_stat35)
        Me.Controls.Add(Me.txt_kalo)
        Me.Controls.Add(Me.lbl_kalo)
        Me.Controls.Add(Me.lbl_stat34)
        Me.Controls.Add(Me.lbl_stat33)
        Me.Controls.Add(Me.txt_min_kol_skladiste)
        Me.Controls.Add(Me.lbl_min_kol_skladiste)
        Me.Controls.Add(Me.lbl_index_color_color)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Tisak_Naljepnice)
        Me.Controls.Add(Me.UltraButton_TSGroup_Select)
        Me.Controls.Add(Me.lbl_TouchScreenGrupe)
        Me.Controls.Add(Me.lbl_stat32)
        Me.Controls.Add(Me.UltraButton_JMJ_Select)
        Me.Controls.Add(Me.UltraButton_Grupa_PDV_Select)
        Me.Controls.Add(Me.lbl_kategorija_ID)
        Me.Controls.Add(Me.txt_kategorija)
        Me.Controls.Add(Me.lbl_kategorija)
        Me.Controls.Add(Me.lbl_stat31)
        Me.Controls.Add(Me.UltraButton_kategorija_Select)
        Me.Controls.Add(Me.lbl_stat29)
        Me.Controls.Add(Me.txt_povratna_naknada)
        Me.Controls.Add(Me.lbl_povratna_naknada)
        Me.Controls.Add(Me.lbl_stat23)
        Me.Controls.Add(Me.txt_price_3_mpc)
        Me.Controls.Add(Me.lbl_price_3_mpc)
        Me.Controls.Add(Me.lbl_stat22)
        Me.Controls.Add(Me.txt_price_2_mpc)
        Me.Controls.Add(Me.lbl_price_2_mpc)
        Me.Controls.Add(Me.lbl_stat21)
        Me.Controls.Add(Me.txt_price_mpc)
        Me.Controls.Add(Me.lbl_price_mpc)
        Me.Controls.Add(Me.lbl_stat20)
        Me.Controls.Add(Me.txt_marza)
        Me.Controls.Add(Me.lbl_marza)
        Me.Controls.Add(Me.UltraButton_index_size_Clear)
        Me.Controls.Add(Me.lbl_index_size_nr)
        Me.Controls.Add(Me.lbl_index_color_nr)
        Me.Controls.Add(Me.UltraButton_index_size_Select)
        Me.Controls.Add(Me.txt_index_size)
        Me.Controls.Add(Me.lbl_index_size)
        Me.Controls.Add(Me.lbl_stat19)
        Me.Controls.Add(Me.UltraButton_index_color_Clear)
        Me.Controls.Add(Me.UltraButton_index_color_Select)
        Me.Controls.Add(Me.lbl_stat18)
        Me.Controls.Add(Me.txt_opis)
        Me.Controls.Add(Me.lbl_stat15)
        Me.Controls.Add(Me.txt_artikal_aktivan)
        Me.Controls.Add(Me.UltraButton_artikal_aktivan_NE)
        Me.Controls.Add(Me.UltraButton_artikal_aktivan_DA)
        Me.Controls.Add(Me.lbl_stat13)
        Me.Controls.Add(Me.lbl_stat14)
        Me.Controls.Add(Me.UltraButton_Grupa_Artikala_Clear)
        Me.Controls.Add(Me.UltraButton_Grupa_Artikala_Select)
        Me.Controls.Add(Me.UltraButton_Grupa_PDV_Clear)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lbl_PDV_postotak)
        Me.Controls.Add(Me.lab_opt_F)
        Me.Controls.Add(Me.lbl_PDV_ID)
        Me.Controls.Add(Me.lbl_articleGroup_ID)
        Me.Controls.Add(Me.txt_PDV)
        Me.Controls.Add(Me.txt_articleGroup)
        Me.Controls.Add(Me.txt_jmj)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.txt_price_vpc)
        Me.Controls.Add(Me.txt_sifra)
        Me.Controls.Add(Me.lbl_PDV)
        Me.Controls.Add(Me.lbl_jmj)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.lbl_sifra)
        Me.Controls.Add(Me.lbl_articleGroup)
        Me.Controls.Add(Me.lbl_price_vpc)
        Me.Controls.Add(Me.lbl_stat7)
        Me.Controls.Add(Me.lbl_stat10)
        Me.Controls.Add(Me.lbl_opis)
        Me.Controls.Add(Me.lbl_artikal_aktivan)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.txt_index_color)
        Me.Controls.Add(Me.lbl_index_color)
        Me.Controls.Add(Me.txt_barcode)
        Me.Controls.Add(Me.lbl_barcode)
        Me.Controls.Add(Me.picbox_barcode_empty)
        Me.Controls.Add(Me.Barcode_RacunNr)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Osnovno_ARTIKLI_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " frm_Osnovno_ARTIKLI_Item"
        CType(Me.picbox_barcode_empty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid_BarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
