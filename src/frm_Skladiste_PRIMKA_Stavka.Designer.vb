Partial Class frm_Skladiste_PRIMKA_Stavka
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_PRIMKA_Stavka))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.lblStat_1_1 = New System.Windows.Forms.Label()
        Me.lblStat_1_2 = New System.Windows.Forms.Label()
        Me.lblStat_2_2 = New System.Windows.Forms.Label()
        Me.lblStat_2_1 = New System.Windows.Forms.Label()
        Me.lblStat_2_5 = New System.Windows.Forms.Label()
        Me.lblStat_3_1 = New System.Windows.Forms.Label()
        Me.lblStat_3_2 = New System.Windows.Forms.Label()
        Me.lblStat_3_3 = New System.Windows.Forms.Label()
        Me.txt_nab_kolicina = New System.Windows.Forms.TextBox()
        Me.lbl_artikal_naziv = New System.Windows.Forms.Label()
        Me.lbl_artikal_JMJ = New System.Windows.Forms.Label()
        Me.txt_nab_pdv_grupa = New System.Windows.Forms.TextBox()
        Me.txt_nab_rabat = New System.Windows.Forms.TextBox()
        Me.txt_tot_osnovica = New System.Windows.Forms.TextBox()
        Me.txt_tot_ukupno = New System.Windows.Forms.TextBox()
        Me.lbl_nab_kolicina = New System.Windows.Forms.Label()
        Me.lbl_nab_pdv_grupa = New System.Windows.Forms.Label()
        Me.lbl_tot_osnovica = New System.Windows.Forms.Label()
        Me.lbl_tot_pdv = New System.Windows.Forms.Label()
        Me.lbl_tot_ukupno = New System.Windows.Forms.Label()
        Me.lbl_nab_rabat = New System.Windows.Forms.Label()
        Me.GroupBox_Artikal = New System.Windows.Forms.GroupBox()
        Me.lblStat_1_3 = New System.Windows.Forms.Label()
        Me.lbl_artikal_grupa = New System.Windows.Forms.Label()
        Me.GroupBox_Ukupno = New System.Windows.Forms.GroupBox()
        Me.lbl_nab_pdv_postotak = New System.Windows.Forms.Label()
        Me.lbl_nab_pdv_ID = New System.Windows.Forms.Label()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.GroupBox_Nabava = New System.Windows.Forms.GroupBox()
        Me.txt_nab_osnovna_VPC = New System.Windows.Forms.TextBox()
        Me.UltraButton_nab_PDV_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_nab_PDV_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lblStat_2_3 = New System.Windows.Forms.Label()
        Me.txt_nab_zavisni_trosak = New System.Windows.Forms.TextBox()
        Me.lbl_nab_zavisni_trosak = New System.Windows.Forms.Label()
        Me.txt_nab_VPC = New System.Windows.Forms.TextBox()
        Me.lblStat_2_7 = New System.Windows.Forms.Label()
        Me.lblStat_2_6 = New System.Windows.Forms.Label()
        Me.lblStat_2_4 = New System.Windows.Forms.Label()
        Me.lbl_nab_osnovna_VPC = New System.Windows.Forms.Label()
        Me.lbl_nab_MPC = New System.Windows.Forms.Label()
        Me.lbl_nab_VPC = New System.Windows.Forms.Label()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Kalkulacija = New System.Windows.Forms.GroupBox()
        Me.txt_kalk_marza_postotak = New System.Windows.Forms.TextBox()
        Me.lblStat_4_6 = New System.Windows.Forms.Label()
        Me.lblStat_4_5 = New System.Windows.Forms.Label()
        Me.lbl_kalk_pov_naknada = New System.Windows.Forms.Label()
        Me.lbl_kalk_pdv_ID = New System.Windows.Forms.Label()
        Me.lbl_kalk_pdv_postotak = New System.Windows.Forms.Label()
        Me.lblStat_4_1 = New System.Windows.Forms.Label()
        Me.lbl_kalk_pdv_grupa = New System.Windows.Forms.Label()
        Me.lblStat_4_4 = New System.Windows.Forms.Label()
        Me.txt_kalk_MPC = New System.Windows.Forms.TextBox()
        Me.lbl_kalk_MPC = New System.Windows.Forms.Label()
        Me.lblStat_4_3 = New System.Windows.Forms.Label()
        Me.lblStat_4_2 = New System.Windows.Forms.Label()
        Me.txt_kalk_VPC = New System.Windows.Forms.TextBox()
        Me.lbl_kalk_VPC = New System.Windows.Forms.Label()
        Me.lbl_kalk_marza = New System.Windows.Forms.Label()
        Me.lbl_kalk_marza_po_jmj = New System.Windows.Forms.Label()
        Me.lblStat_4_7 = New System.Windows.Forms.Label()
        Me.lbl_kalk_marza_percent = New System.Windows.Forms.Label()
        Me.lblStat_5_3 = New System.Windows.Forms.Label()
        Me.lbl_old_MPC = New System.Windows.Forms.Label()
        Me.lblStat_5_2 = New System.Windows.Forms.Label()
        Me.lbl_old_VPC = New System.Windows.Forms.Label()
        Me.lbl_old_pdv_postotak = New System.Windows.Forms.Label()
        Me.lbl_old_pdv_ID = New System.Windows.Forms.Label()
        Me.lblStat_5_1 = New System.Windows.Forms.Label()
        Me.lbl_old_pdv_grupa = New System.Windows.Forms.Label()
        Me.GroupBox_OldPrices = New System.Windows.Forms.GroupBox()
        Me.lblStat_5_5 = New System.Windows.Forms.Label()
        Me.lbl_old_pov_naknada = New System.Windows.Forms.Label()
        Me.GroupBox_Zaduzenja = New System.Windows.Forms.GroupBox()
        Me.lblStat_6_4 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_pov_naknada = New System.Windows.Forms.Label()
        Me.lblStat_6_3 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_MPC = New System.Windows.Forms.Label()
        Me.lblStat_6_2 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lblStat_6_1 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_VPC = New System.Windows.Forms.Label()
        Me.GroupBox_Artikal.SuspendLayout()
        Me.GroupBox_Ukupno.SuspendLayout()
        Me.GroupBox_Nabava.SuspendLayout()
        Me.GroupBox_Kalkulacija.SuspendLayout()
        Me.GroupBox_OldPrices.SuspendLayout()
        Me.GroupBox_Zaduzenja.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStat_1_1
        '
        Me.lblStat_1_1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_1_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_1_1.Location = New System.Drawing.Point(16, 28)
        Me.lblStat_1_1.Name = "lblStat_1_1"
        Me.lblStat_1_1.Size = New System.Drawing.Size(115, 20)
        Me.lblStat_1_1.TabIndex = 0
        Me.lblStat_1_1.Text = "x Naziv artikla:"
        Me.lblStat_1_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_1_2
        '
        Me.lblStat_1_2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_1_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_1_2.Location = New System.Drawing.Point(16, 52)
        Me.lblStat_1_2.Name = "lblStat_1_2"
        Me.lblStat_1_2.Size = New System.Drawing.Size(115, 22)
        Me.lblStat_1_2.TabIndex = 2
        Me.lblStat_1_2.Text = "x JMJ:"
        Me.lblStat_1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_2_2
        '
        Me.lblStat_2_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_2.Location = New System.Drawing.Point(10, 95)
        Me.lblStat_2_2.Name = "lblStat_2_2"
        Me.lblStat_2_2.Size = New System.Drawing.Size(150, 28)
        Me.lblStat_2_2.TabIndex = 7
        Me.lblStat_2_2.Text = "x Količina:"
        Me.lblStat_2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_2_1
        '
        Me.lblStat_2_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_1.Location = New System.Drawing.Point(10, 23)
        Me.lblStat_2_1.Name = "lblStat_2_1"
        Me.lblStat_2_1.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_2_1.TabIndex = 0
        Me.lblStat_2_1.Text = "x pdv grupa:"
        Me.lblStat_2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_2_5
        '
        Me.lblStat_2_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_5.Location = New System.Drawing.Point(356, 59)
        Me.lblStat_2_5.Name = "lblStat_2_5"
        Me.lblStat_2_5.Size = New System.Drawing.Size(150, 28)
        Me.lblStat_2_5.TabIndex = 16
        Me.lblStat_2_5.Text = "x Rabat (%):"
        Me.lblStat_2_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_3_1
        '
        Me.lblStat_3_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_3_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_3_1.Location = New System.Drawing.Point(10, 25)
        Me.lblStat_3_1.Name = "lblStat_3_1"
        Me.lblStat_3_1.Size = New System.Drawing.Size(109, 28)
        Me.lblStat_3_1.TabIndex = 0
        Me.lblStat_3_1.Text = "x Osnovica:"
        Me.lblStat_3_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_3_2
        '
        Me.lblStat_3_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_3_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_3_2.Location = New System.Drawing.Point(262, 25)
        Me.lblStat_3_2.Name = "lblStat_3_2"
        Me.lblStat_3_2.Size = New System.Drawing.Size(67, 28)
        Me.lblStat_3_2.TabIndex = 3
        Me.lblStat_3_2.Text = "x PDV:"
        Me.lblStat_3_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_3_3
        '
        Me.lblStat_3_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_3_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_3_3.Location = New System.Drawing.Point(439, 25)
        Me.lblStat_3_3.Name = "lblStat_3_3"
        Me.lblStat_3_3.Size = New System.Drawing.Size(106, 28)
        Me.lblStat_3_3.TabIndex = 5
        Me.lblStat_3_3.Text = "x Ukupno:"
        Me.lblStat_3_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_nab_kolicina
        '
        Me.txt_nab_kolicina.BackColor = System.Drawing.Color.White
        Me.txt_nab_kolicina.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nab_kolicina.ForeColor = System.Drawing.Color.Black
        Me.txt_nab_kolicina.Location = New System.Drawing.Point(164, 93)
        Me.txt_nab_kolicina.Name = "txt_nab_kolicina"
        Me.txt_nab_kolicina.Size = New System.Drawing.Size(169, 30)
        Me.txt_nab_kolicina.TabIndex = 9
        Me.txt_nab_kolicina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_artikal_naziv
        '
        Me.lbl_artikal_naziv.AutoEllipsis = True
        Me.lbl_artikal_naziv.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_naziv.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_naziv.Location = New System.Drawing.Point(132, 17)
        Me.lbl_artikal_naziv.Name = "lbl_artikal_naziv"
        Me.lbl_artikal_naziv.Size = New System.Drawing.Size(549, 34)
        Me.lbl_artikal_naziv.TabIndex = 1
        Me.lbl_artikal_naziv.Text = "x Naziv artiklajŠ"
        Me.lbl_artikal_naziv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_JMJ
        '
        Me.lbl_artikal_JMJ.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_JMJ.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_JMJ.Location = New System.Drawing.Point(132, 52)
        Me.lbl_artikal_JMJ.Name = "lbl_artikal_JMJ"
        Me.lbl_artikal_JMJ.Size = New System.Drawing.Size(86, 22)
        Me.lbl_artikal_JMJ.TabIndex = 3
        Me.lbl_artikal_JMJ.Text = "kg"
        Me.lbl_artikal_JMJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nab_pdv_grupa
        '
        Me.txt_nab_pdv_grupa.BackColor = System.Drawing.Color.White
        Me.txt_nab_pdv_grupa.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nab_pdv_grupa.ForeColor = System.Drawing.Color.Black
        Me.txt_nab_pdv_grupa.Location = New System.Drawing.Point(136, 21)
        Me.txt_nab_pdv_grupa.Name = "txt_nab_pdv_grupa"
        Me.txt_nab_pdv_grupa.ReadOnly = True
        Me.txt_nab_pdv_grupa.Size = New System.Drawing.Size(197, 30)
        Me.txt_nab_pdv_grupa.TabIndex = 2
        Me.txt_nab_pdv_grupa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_nab_rabat
        '
        Me.txt_nab_rabat.BackColor = System.Drawing.Color.White
        Me.txt_nab_rabat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nab_rabat.ForeColor = System.Drawing.Color.Black
        Me.txt_nab_rabat.Location = New System.Drawing.Point(511, 57)
        Me.txt_nab_rabat.MaxLength = 30
        Me.txt_nab_rabat.Name = "txt_nab_rabat"
        Me.txt_nab_rabat.Size = New System.Drawing.Size(170, 30)
        Me.txt_nab_rabat.TabIndex = 18
        Me.txt_nab_rabat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_tot_osnovica
        '
        Me.txt_tot_osnovica.BackColor = System.Drawing.Color.White
        Me.txt_tot_osnovica.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_tot_osnovica.ForeColor = System.Drawing.Color.Black
        Me.txt_tot_osnovica.Location = New System.Drawing.Point(124, 23)
        Me.txt_tot_osnovica.Name = "txt_tot_osnovica"
        Me.txt_tot_osnovica.Size = New System.Drawing.Size(128, 30)
        Me.txt_tot_osnovica.TabIndex = 2
        Me.txt_tot_osnovica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_tot_ukupno
        '
        Me.txt_tot_ukupno.AcceptsTab = True
        Me.txt_tot_ukupno.BackColor = System.Drawing.Color.White
        Me.txt_tot_ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_tot_ukupno.ForeColor = System.Drawing.Color.Black
        Me.txt_tot_ukupno.Location = New System.Drawing.Point(551, 23)
        Me.txt_tot_ukupno.Name = "txt_tot_ukupno"
        Me.txt_tot_ukupno.Size = New System.Drawing.Size(130, 30)
        Me.txt_tot_ukupno.TabIndex = 7
        Me.txt_tot_ukupno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_nab_kolicina
        '
        Me.lbl_nab_kolicina.AutoEllipsis = True
        Me.lbl_nab_kolicina.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_kolicina.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_kolicina.Location = New System.Drawing.Point(161, 95)
        Me.lbl_nab_kolicina.Name = "lbl_nab_kolicina"
        Me.lbl_nab_kolicina.Size = New System.Drawing.Size(181, 28)
        Me.lbl_nab_kolicina.TabIndex = 8
        Me.lbl_nab_kolicina.Text = "40,90"
        Me.lbl_nab_kolicina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nab_pdv_grupa
        '
        Me.lbl_nab_pdv_grupa.AutoEllipsis = True
        Me.lbl_nab_pdv_grupa.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_pdv_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_pdv_grupa.Location = New System.Drawing.Point(134, 23)
        Me.lbl_nab_pdv_grupa.Name = "lbl_nab_pdv_grupa"
        Me.lbl_nab_pdv_grupa.Size = New System.Drawing.Size(208, 28)
        Me.lbl_nab_pdv_grupa.TabIndex = 1
        Me.lbl_nab_pdv_grupa.Text = "x Naziv PDV grupe"
        Me.lbl_nab_pdv_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tot_osnovica
        '
        Me.lbl_tot_osnovica.AutoEllipsis = True
        Me.lbl_tot_osnovica.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tot_osnovica.ForeColor = System.Drawing.Color.White
        Me.lbl_tot_osnovica.Location = New System.Drawing.Point(120, 25)
        Me.lbl_tot_osnovica.Name = "lbl_tot_osnovica"
        Me.lbl_tot_osnovica.Size = New System.Drawing.Size(125, 28)
        Me.lbl_tot_osnovica.TabIndex = 1
        Me.lbl_tot_osnovica.Text = "40,90"
        Me.lbl_tot_osnovica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tot_pdv
        '
        Me.lbl_tot_pdv.AutoEllipsis = True
        Me.lbl_tot_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tot_pdv.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_tot_pdv.Location = New System.Drawing.Point(330, 25)
        Me.lbl_tot_pdv.Name = "lbl_tot_pdv"
        Me.lbl_tot_pdv.Size = New System.Drawing.Size(105, 28)
        Me.lbl_tot_pdv.TabIndex = 4
        Me.lbl_tot_pdv.Text = "40,90"
        Me.lbl_tot_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tot_ukupno
        '
        Me.lbl_tot_ukupno.AutoEllipsis = True
        Me.lbl_tot_ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tot_ukupno.ForeColor = System.Drawing.Color.White
        Me.lbl_tot_ukupno.Location = New System.Drawing.Point(546, 25)
        Me.lbl_tot_ukupno.Name = "lbl_tot_ukupno"
        Me.lbl_tot_ukupno.Size = New System.Drawing.Size(135, 28)
        Me.lbl_tot_ukupno.TabIndex = 6
        Me.lbl_tot_ukupno.Text = "40,90"
        Me.lbl_tot_ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_nab_rabat
        '
        Me.lbl_nab_rabat.AutoEllipsis = True
        Me.lbl_nab_rabat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_rabat.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_rabat.Location = New System.Drawing.Point(507, 59)
        Me.lbl_nab_rabat.Name = "lbl_nab_rabat"
        Me.lbl_nab_rabat.Size = New System.Drawing.Size(174, 28)
        Me.lbl_nab_rabat.TabIndex = 17
        Me.lbl_nab_rabat.Text = "40,90"
        Me.lbl_nab_rabat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox_Artikal
        '
        Me.GroupBox_Artikal.Controls.Add(Me.lblStat_1_3)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_grupa)
        Me.GroupBox_Artikal.Controls.Add(Me.lblStat_1_1)
        Me.GroupBox_Artikal.Controls.Add(Me.lblStat_1_2)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_naziv)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_JMJ)
        Me.GroupBox_Artikal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Artikal.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox_Artikal.Name = "GroupBox_Artikal"
        Me.GroupBox_Artikal.Size = New System.Drawing.Size(692, 78)
        Me.GroupBox_Artikal.TabIndex = 0
        Me.GroupBox_Artikal.TabStop = False
        Me.GroupBox_Artikal.Text = "x Podaci o artiklu"
        '
        'lblStat_1_3
        '
        Me.lblStat_1_3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_1_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_1_3.Location = New System.Drawing.Point(219, 52)
        Me.lblStat_1_3.Name = "lblStat_1_3"
        Me.lblStat_1_3.Size = New System.Drawing.Size(78, 22)
        Me.lblStat_1_3.TabIndex = 4
        Me.lblStat_1_3.Text = "x Grupa:"
        Me.lblStat_1_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_artikal_grupa
        '
        Me.lbl_artikal_grupa.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_grupa.Location = New System.Drawing.Point(298, 52)
        Me.lbl_artikal_grupa.Name = "lbl_artikal_grupa"
        Me.lbl_artikal_grupa.Size = New System.Drawing.Size(383, 22)
        Me.lbl_artikal_grupa.TabIndex = 5
        Me.lbl_artikal_grupa.Text = "x Naziv grupe"
        Me.lbl_artikal_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_Ukupno
        '
        Me.GroupBox_Ukupno.Controls.Add(Me.txt_tot_ukupno)
        Me.GroupBox_Ukupno.Controls.Add(Me.lblStat_3_3)
        Me.GroupBox_Ukupno.Controls.Add(Me.lblStat_3_1)
        Me.GroupBox_Ukupno.Controls.Add(Me.lblStat_3_2)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_tot_pdv)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_tot_ukupno)
        Me.GroupBox_Ukupno.Controls.Add(Me.txt_tot_osnovica)
        Me.GroupBox_Ukupno.Controls.Add(Me.lbl_tot_osnovica)
        Me.GroupBox_Ukupno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Ukupno.Location = New System.Drawing.Point(12, 256)
        Me.GroupBox_Ukupno.Name = "GroupBox_Ukupno"
        Me.GroupBox_Ukupno.Size = New System.Drawing.Size(692, 62)
        Me.GroupBox_Ukupno.TabIndex = 2
        Me.GroupBox_Ukupno.TabStop = False
        Me.GroupBox_Ukupno.Text = "x Ukupni podaci:"
        '
        'lbl_nab_pdv_postotak
        '
        Me.lbl_nab_pdv_postotak.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_pdv_postotak.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_nab_pdv_postotak.Location = New System.Drawing.Point(36, 52)
        Me.lbl_nab_pdv_postotak.Name = "lbl_nab_pdv_postotak"
        Me.lbl_nab_pdv_postotak.Size = New System.Drawing.Size(30, 28)
        Me.lbl_nab_pdv_postotak.TabIndex = 4
        Me.lbl_nab_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_nab_pdv_postotak.Visible = False
        '
        'lbl_nab_pdv_ID
        '
        Me.lbl_nab_pdv_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_pdv_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_nab_pdv_ID.Location = New System.Drawing.Point(10, 52)
        Me.lbl_nab_pdv_ID.Name = "lbl_nab_pdv_ID"
        Me.lbl_nab_pdv_ID.Size = New System.Drawing.Size(25, 28)
        Me.lbl_nab_pdv_ID.TabIndex = 3
        Me.lbl_nab_pdv_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_nab_pdv_ID.Visible = False
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 691)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(715, 26)
        Me.lbl_F_options_1.TabIndex = 6
        Me.lbl_F_options_1.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 665)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(715, 26)
        Me.lbl_F_options_2.TabIndex = 7
        Me.lbl_F_options_2.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_Nabava
        '
        Me.GroupBox_Nabava.Controls.Add(Me.txt_nab_osnovna_VPC)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_pdv_ID)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_pdv_postotak)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_2)
        Me.GroupBox_Nabava.Controls.Add(Me.UltraButton_nab_PDV_Clear)
        Me.GroupBox_Nabava.Controls.Add(Me.UltraButton_nab_PDV_Select)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_1)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_3)
        Me.GroupBox_Nabava.Controls.Add(Me.txt_nab_pdv_grupa)
        Me.GroupBox_Nabava.Controls.Add(Me.txt_nab_kolicina)
        Me.GroupBox_Nabava.Controls.Add(Me.txt_nab_zavisni_trosak)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_pdv_grupa)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_kolicina)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_zavisni_trosak)
        Me.GroupBox_Nabava.Controls.Add(Me.txt_nab_VPC)
        Me.GroupBox_Nabava.Controls.Add(Me.txt_nab_rabat)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_7)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_5)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_6)
        Me.GroupBox_Nabava.Controls.Add(Me.lblStat_2_4)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_osnovna_VPC)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_MPC)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_VPC)
        Me.GroupBox_Nabava.Controls.Add(Me.lbl_nab_rabat)
        Me.GroupBox_Nabava.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Nabava.Location = New System.Drawing.Point(12, 86)
        Me.GroupBox_Nabava.Name = "GroupBox_Nabava"
        Me.GroupBox_Nabava.Size = New System.Drawing.Size(692, 166)
        Me.GroupBox_Nabava.TabIndex = 1
        Me.GroupBox_Nabava.TabStop = False
        Me.GroupBox_Nabava.Text = "x Podaci o nabavi"
        '
        'txt_nab_osnovna_VPC
        '
        Me.txt_nab_osnovna_VPC.BackColor = System.Drawing.Color.White
        Me.txt_nab_osnovna_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nab_osnovna_VPC.ForeColor = System.Drawing.Color.Black
        Me.txt_nab_osnovna_VPC.Location = New System.Drawing.Point(511, 21)
        Me.txt_nab_osnovna_VPC.MaxLength = 30
        Me.txt_nab_osnovna_VPC.Name = "txt_nab_osnovna_VPC"
        Me.txt_nab_osnovna_VPC.Size = New System.Drawing.Size(170, 30)
        Me.txt_nab_osnovna_VPC.TabIndex = 15
        Me.txt_nab_osnovna_VPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UltraButton_nab_PDV_Clear
        '
        Me.UltraButton_nab_PDV_Clear.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_nab_PDV_Clear.Appearance = Appearance1
        Me.UltraButton_nab_PDV_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_nab_PDV_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_nab_PDV_Clear.Location = New System.Drawing.Point(270, 56)
        Me.UltraButton_nab_PDV_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_nab_PDV_Clear.Name = "UltraButton_nab_PDV_Clear"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_nab_PDV_Clear.PressedAppearance = Appearance2
        Me.UltraButton_nab_PDV_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_nab_PDV_Clear.TabIndex = 6
        Me.UltraButton_nab_PDV_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_nab_PDV_Select
        '
        Me.UltraButton_nab_PDV_Select.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_nab_PDV_Select.Appearance = Appearance15
        Me.UltraButton_nab_PDV_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_nab_PDV_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_nab_PDV_Select.Location = New System.Drawing.Point(197, 56)
        Me.UltraButton_nab_PDV_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_nab_PDV_Select.Name = "UltraButton_nab_PDV_Select"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_nab_PDV_Select.PressedAppearance = Appearance16
        Me.UltraButton_nab_PDV_Select.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_nab_PDV_Select.TabIndex = 5
        Me.UltraButton_nab_PDV_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStat_2_3
        '
        Me.lblStat_2_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_3.Location = New System.Drawing.Point(10, 130)
        Me.lblStat_2_3.Name = "lblStat_2_3"
        Me.lblStat_2_3.Size = New System.Drawing.Size(150, 28)
        Me.lblStat_2_3.TabIndex = 10
        Me.lblStat_2_3.Text = "x Zavisni trosak:"
        Me.lblStat_2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nab_zavisni_trosak
        '
        Me.txt_nab_zavisni_trosak.BackColor = System.Drawing.Color.White
        Me.txt_nab_zavisni_trosak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nab_zavisni_trosak.ForeColor = System.Drawing.Color.Black
        Me.txt_nab_zavisni_trosak.Location = New System.Drawing.Point(164, 128)
        Me.txt_nab_zavisni_trosak.Name = "txt_nab_zavisni_trosak"
        Me.txt_nab_zavisni_trosak.Size = New System.Drawing.Size(169, 30)
        Me.txt_nab_zavisni_trosak.TabIndex = 12
        Me.txt_nab_zavisni_trosak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_nab_zavisni_trosak
        '
        Me.lbl_nab_zavisni_trosak.AutoEllipsis = True
        Me.lbl_nab_zavisni_trosak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_zavisni_trosak.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_zavisni_trosak.Location = New System.Drawing.Point(161, 130)
        Me.lbl_nab_zavisni_trosak.Name = "lbl_nab_zavisni_trosak"
        Me.lbl_nab_zavisni_trosak.Size = New System.Drawing.Size(181, 28)
        Me.lbl_nab_zavisni_trosak.TabIndex = 11
        Me.lbl_nab_zavisni_trosak.Text = "40,90"
        Me.lbl_nab_zavisni_trosak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nab_VPC
        '
        Me.txt_nab_VPC.BackColor = System.Drawing.Color.White
        Me.txt_nab_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nab_VPC.ForeColor = System.Drawing.Color.Black
        Me.txt_nab_VPC.Location = New System.Drawing.Point(511, 93)
        Me.txt_nab_VPC.MaxLength = 30
        Me.txt_nab_VPC.Name = "txt_nab_VPC"
        Me.txt_nab_VPC.Size = New System.Drawing.Size(170, 30)
        Me.txt_nab_VPC.TabIndex = 21
        Me.txt_nab_VPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStat_2_7
        '
        Me.lblStat_2_7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_7.Location = New System.Drawing.Point(356, 127)
        Me.lblStat_2_7.Name = "lblStat_2_7"
        Me.lblStat_2_7.Size = New System.Drawing.Size(150, 28)
        Me.lblStat_2_7.TabIndex = 22
        Me.lblStat_2_7.Text = "x MPC:"
        Me.lblStat_2_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_2_6
        '
        Me.lblStat_2_6.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_6.Location = New System.Drawing.Point(356, 95)
        Me.lblStat_2_6.Name = "lblStat_2_6"
        Me.lblStat_2_6.Size = New System.Drawing.Size(150, 28)
        Me.lblStat_2_6.TabIndex = 19
        Me.lblStat_2_6.Text = "x VPC:"
        Me.lblStat_2_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_2_4
        '
        Me.lblStat_2_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_4.Location = New System.Drawing.Point(356, 23)
        Me.lblStat_2_4.Name = "lblStat_2_4"
        Me.lblStat_2_4.Size = New System.Drawing.Size(150, 28)
        Me.lblStat_2_4.TabIndex = 13
        Me.lblStat_2_4.Text = "x Osnovna VPC:"
        Me.lblStat_2_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nab_osnovna_VPC
        '
        Me.lbl_nab_osnovna_VPC.AutoEllipsis = True
        Me.lbl_nab_osnovna_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_osnovna_VPC.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_osnovna_VPC.Location = New System.Drawing.Point(507, 23)
        Me.lbl_nab_osnovna_VPC.Name = "lbl_nab_osnovna_VPC"
        Me.lbl_nab_osnovna_VPC.Size = New System.Drawing.Size(174, 28)
        Me.lbl_nab_osnovna_VPC.TabIndex = 14
        Me.lbl_nab_osnovna_VPC.Text = "40,90"
        Me.lbl_nab_osnovna_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_nab_MPC
        '
        Me.lbl_nab_MPC.AutoEllipsis = True
        Me.lbl_nab_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_MPC.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_MPC.Location = New System.Drawing.Point(507, 127)
        Me.lbl_nab_MPC.Name = "lbl_nab_MPC"
        Me.lbl_nab_MPC.Size = New System.Drawing.Size(174, 28)
        Me.lbl_nab_MPC.TabIndex = 23
        Me.lbl_nab_MPC.Text = "40,90"
        Me.lbl_nab_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_nab_VPC
        '
        Me.lbl_nab_VPC.AutoEllipsis = True
        Me.lbl_nab_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nab_VPC.ForeColor = System.Drawing.Color.White
        Me.lbl_nab_VPC.Location = New System.Drawing.Point(507, 95)
        Me.lbl_nab_VPC.Name = "lbl_nab_VPC"
        Me.lbl_nab_VPC.Size = New System.Drawing.Size(174, 28)
        Me.lbl_nab_VPC.TabIndex = 20
        Me.lbl_nab_VPC.Text = "40,90"
        Me.lbl_nab_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance5
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(151, 637)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance6
        Me.UltraButton_down.Size = New System.Drawing.Size(134, 72)
        Me.UltraButton_down.TabIndex = 9
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance7
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(291, 637)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance8
        Me.UltraButton_up.Size = New System.Drawing.Size(134, 72)
        Me.UltraButton_up.TabIndex = 10
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(11, 637)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance10
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(134, 72)
        Me.UltraButton_Keyboard.TabIndex = 8
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance11
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(571, 637)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance12
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(134, 72)
        Me.UltraButton_Cancel.TabIndex = 12
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance13
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(431, 637)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance14
        Me.UltraButton_OK.Size = New System.Drawing.Size(134, 72)
        Me.UltraButton_OK.TabIndex = 11
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_Kalkulacija
        '
        Me.GroupBox_Kalkulacija.Controls.Add(Me.txt_kalk_marza_postotak)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_6)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_5)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_pov_naknada)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_pdv_ID)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_pdv_postotak)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_1)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_pdv_grupa)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_4)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.txt_kalk_MPC)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_MPC)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_3)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_2)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.txt_kalk_VPC)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_VPC)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_marza)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_marza_po_jmj)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lblStat_4_7)
        Me.GroupBox_Kalkulacija.Controls.Add(Me.lbl_kalk_marza_percent)
        Me.GroupBox_Kalkulacija.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Kalkulacija.Location = New System.Drawing.Point(12, 321)
        Me.GroupBox_Kalkulacija.Name = "GroupBox_Kalkulacija"
        Me.GroupBox_Kalkulacija.Size = New System.Drawing.Size(356, 205)
        Me.GroupBox_Kalkulacija.TabIndex = 3
        Me.GroupBox_Kalkulacija.TabStop = False
        Me.GroupBox_Kalkulacija.Text = "x Kalkulacija cijene:"
        '
        'txt_kalk_marza_postotak
        '
        Me.txt_kalk_marza_postotak.BackColor = System.Drawing.Color.White
        Me.txt_kalk_marza_postotak.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txt_kalk_marza_postotak.ForeColor = System.Drawing.Color.Black
        Me.txt_kalk_marza_postotak.Location = New System.Drawing.Point(236, 71)
        Me.txt_kalk_marza_postotak.Name = "txt_kalk_marza_postotak"
        Me.txt_kalk_marza_postotak.Size = New System.Drawing.Size(76, 24)
        Me.txt_kalk_marza_postotak.TabIndex = 6
        Me.txt_kalk_marza_postotak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStat_4_6
        '
        Me.lblStat_4_6.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lblStat_4_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_6.Location = New System.Drawing.Point(10, 73)
        Me.lblStat_4_6.Name = "lblStat_4_6"
        Me.lblStat_4_6.Size = New System.Drawing.Size(124, 20)
        Me.lblStat_4_6.TabIndex = 5
        Me.lblStat_4_6.Text = "x Marza jo JMJ.:"
        Me.lblStat_4_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_4_5
        '
        Me.lblStat_4_5.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lblStat_4_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_5.Location = New System.Drawing.Point(10, 42)
        Me.lblStat_4_5.Name = "lblStat_4_5"
        Me.lblStat_4_5.Size = New System.Drawing.Size(124, 20)
        Me.lblStat_4_5.TabIndex = 3
        Me.lblStat_4_5.Text = "x Pov.nak.:"
        Me.lblStat_4_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kalk_pov_naknada
        '
        Me.lbl_kalk_pov_naknada.AutoEllipsis = True
        Me.lbl_kalk_pov_naknada.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_kalk_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_pov_naknada.Location = New System.Drawing.Point(135, 42)
        Me.lbl_kalk_pov_naknada.Name = "lbl_kalk_pov_naknada"
        Me.lbl_kalk_pov_naknada.Size = New System.Drawing.Size(198, 20)
        Me.lbl_kalk_pov_naknada.TabIndex = 4
        Me.lbl_kalk_pov_naknada.Text = "x 0,50"
        Me.lbl_kalk_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kalk_pdv_ID
        '
        Me.lbl_kalk_pdv_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kalk_pdv_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_kalk_pdv_ID.Location = New System.Drawing.Point(342, 23)
        Me.lbl_kalk_pdv_ID.Name = "lbl_kalk_pdv_ID"
        Me.lbl_kalk_pdv_ID.Size = New System.Drawing.Size(10, 28)
        Me.lbl_kalk_pdv_ID.TabIndex = 2
        Me.lbl_kalk_pdv_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_kalk_pdv_ID.Visible = False
        '
        'lbl_kalk_pdv_postotak
        '
        Me.lbl_kalk_pdv_postotak.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kalk_pdv_postotak.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_kalk_pdv_postotak.Location = New System.Drawing.Point(334, 23)
        Me.lbl_kalk_pdv_postotak.Name = "lbl_kalk_pdv_postotak"
        Me.lbl_kalk_pdv_postotak.Size = New System.Drawing.Size(10, 28)
        Me.lbl_kalk_pdv_postotak.TabIndex = 15
        Me.lbl_kalk_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_kalk_pdv_postotak.Visible = False
        '
        'lblStat_4_1
        '
        Me.lblStat_4_1.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lblStat_4_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_1.Location = New System.Drawing.Point(10, 21)
        Me.lblStat_4_1.Name = "lblStat_4_1"
        Me.lblStat_4_1.Size = New System.Drawing.Size(124, 20)
        Me.lblStat_4_1.TabIndex = 0
        Me.lblStat_4_1.Text = "x pdv grupa:"
        Me.lblStat_4_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kalk_pdv_grupa
        '
        Me.lbl_kalk_pdv_grupa.AutoEllipsis = True
        Me.lbl_kalk_pdv_grupa.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_kalk_pdv_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_pdv_grupa.Location = New System.Drawing.Point(135, 21)
        Me.lbl_kalk_pdv_grupa.Name = "lbl_kalk_pdv_grupa"
        Me.lbl_kalk_pdv_grupa.Size = New System.Drawing.Size(198, 20)
        Me.lbl_kalk_pdv_grupa.TabIndex = 1
        Me.lbl_kalk_pdv_grupa.Text = "x PDV (45%)"
        Me.lbl_kalk_pdv_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_4_4
        '
        Me.lblStat_4_4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_4_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_4.Location = New System.Drawing.Point(10, 167)
        Me.lblStat_4_4.Name = "lblStat_4_4"
        Me.lblStat_4_4.Size = New System.Drawing.Size(124, 28)
        Me.lblStat_4_4.TabIndex = 13
        Me.lblStat_4_4.Text = "x MPC:"
        Me.lblStat_4_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kalk_MPC
        '
        Me.txt_kalk_MPC.AcceptsTab = True
        Me.txt_kalk_MPC.BackColor = System.Drawing.Color.White
        Me.txt_kalk_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_kalk_MPC.ForeColor = System.Drawing.Color.Black
        Me.txt_kalk_MPC.Location = New System.Drawing.Point(138, 165)
        Me.txt_kalk_MPC.Name = "txt_kalk_MPC"
        Me.txt_kalk_MPC.Size = New System.Drawing.Size(195, 30)
        Me.txt_kalk_MPC.TabIndex = 14
        Me.txt_kalk_MPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_kalk_MPC
        '
        Me.lbl_kalk_MPC.AutoEllipsis = True
        Me.lbl_kalk_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kalk_MPC.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_MPC.Location = New System.Drawing.Point(135, 167)
        Me.lbl_kalk_MPC.Name = "lbl_kalk_MPC"
        Me.lbl_kalk_MPC.Size = New System.Drawing.Size(138, 28)
        Me.lbl_kalk_MPC.TabIndex = 11
        Me.lbl_kalk_MPC.Text = "40,90"
        Me.lbl_kalk_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_4_3
        '
        Me.lblStat_4_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_4_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_3.Location = New System.Drawing.Point(10, 134)
        Me.lblStat_4_3.Name = "lblStat_4_3"
        Me.lblStat_4_3.Size = New System.Drawing.Size(124, 28)
        Me.lblStat_4_3.TabIndex = 11
        Me.lblStat_4_3.Text = "x VPC:"
        Me.lblStat_4_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_4_2
        '
        Me.lblStat_4_2.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lblStat_4_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_2.Location = New System.Drawing.Point(10, 100)
        Me.lblStat_4_2.Name = "lblStat_4_2"
        Me.lblStat_4_2.Size = New System.Drawing.Size(124, 28)
        Me.lblStat_4_2.TabIndex = 9
        Me.lblStat_4_2.Text = "x Marza ukupno:"
        Me.lblStat_4_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kalk_VPC
        '
        Me.txt_kalk_VPC.AcceptsTab = True
        Me.txt_kalk_VPC.BackColor = System.Drawing.Color.White
        Me.txt_kalk_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_kalk_VPC.ForeColor = System.Drawing.Color.Black
        Me.txt_kalk_VPC.Location = New System.Drawing.Point(138, 132)
        Me.txt_kalk_VPC.Name = "txt_kalk_VPC"
        Me.txt_kalk_VPC.Size = New System.Drawing.Size(195, 30)
        Me.txt_kalk_VPC.TabIndex = 12
        Me.txt_kalk_VPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_kalk_VPC
        '
        Me.lbl_kalk_VPC.AutoEllipsis = True
        Me.lbl_kalk_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kalk_VPC.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_VPC.Location = New System.Drawing.Point(135, 134)
        Me.lbl_kalk_VPC.Name = "lbl_kalk_VPC"
        Me.lbl_kalk_VPC.Size = New System.Drawing.Size(138, 28)
        Me.lbl_kalk_VPC.TabIndex = 9
        Me.lbl_kalk_VPC.Text = "40,90"
        Me.lbl_kalk_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_kalk_marza
        '
        Me.lbl_kalk_marza.AutoEllipsis = True
        Me.lbl_kalk_marza.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kalk_marza.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_marza.Location = New System.Drawing.Point(135, 100)
        Me.lbl_kalk_marza.Name = "lbl_kalk_marza"
        Me.lbl_kalk_marza.Size = New System.Drawing.Size(138, 28)
        Me.lbl_kalk_marza.TabIndex = 10
        Me.lbl_kalk_marza.Text = "40,90"
        Me.lbl_kalk_marza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_kalk_marza_po_jmj
        '
        Me.lbl_kalk_marza_po_jmj.AutoEllipsis = True
        Me.lbl_kalk_marza_po_jmj.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_kalk_marza_po_jmj.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_marza_po_jmj.Location = New System.Drawing.Point(135, 73)
        Me.lbl_kalk_marza_po_jmj.Name = "lbl_kalk_marza_po_jmj"
        Me.lbl_kalk_marza_po_jmj.Size = New System.Drawing.Size(100, 20)
        Me.lbl_kalk_marza_po_jmj.TabIndex = 16
        Me.lbl_kalk_marza_po_jmj.Text = "x 0,50"
        Me.lbl_kalk_marza_po_jmj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_4_7
        '
        Me.lblStat_4_7.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.lblStat_4_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_4_7.Location = New System.Drawing.Point(314, 73)
        Me.lblStat_4_7.Name = "lblStat_4_7"
        Me.lblStat_4_7.Size = New System.Drawing.Size(38, 20)
        Me.lblStat_4_7.TabIndex = 8
        Me.lblStat_4_7.Text = "x(%)"
        Me.lblStat_4_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kalk_marza_percent
        '
        Me.lbl_kalk_marza_percent.AutoEllipsis = True
        Me.lbl_kalk_marza_percent.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_kalk_marza_percent.ForeColor = System.Drawing.Color.White
        Me.lbl_kalk_marza_percent.Location = New System.Drawing.Point(236, 73)
        Me.lbl_kalk_marza_percent.Name = "lbl_kalk_marza_percent"
        Me.lbl_kalk_marza_percent.Size = New System.Drawing.Size(77, 20)
        Me.lbl_kalk_marza_percent.TabIndex = 7
        Me.lbl_kalk_marza_percent.Text = "x 0,50"
        Me.lbl_kalk_marza_percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_5_3
        '
        Me.lblStat_5_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_5_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_5_3.Location = New System.Drawing.Point(10, 147)
        Me.lblStat_5_3.Name = "lblStat_5_3"
        Me.lblStat_5_3.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_5_3.TabIndex = 6
        Me.lblStat_5_3.Text = "x Trenutna MPC:"
        Me.lblStat_5_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_old_MPC
        '
        Me.lbl_old_MPC.AutoEllipsis = True
        Me.lbl_old_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_old_MPC.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_old_MPC.Location = New System.Drawing.Point(169, 147)
        Me.lbl_old_MPC.Name = "lbl_old_MPC"
        Me.lbl_old_MPC.Size = New System.Drawing.Size(113, 28)
        Me.lbl_old_MPC.TabIndex = 7
        Me.lbl_old_MPC.Text = "40,90"
        Me.lbl_old_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_5_2
        '
        Me.lblStat_5_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_5_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_5_2.Location = New System.Drawing.Point(10, 111)
        Me.lblStat_5_2.Name = "lblStat_5_2"
        Me.lblStat_5_2.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_5_2.TabIndex = 4
        Me.lblStat_5_2.Text = "x Trenutna VPC:"
        Me.lblStat_5_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_old_VPC
        '
        Me.lbl_old_VPC.AutoEllipsis = True
        Me.lbl_old_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_old_VPC.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_old_VPC.Location = New System.Drawing.Point(169, 111)
        Me.lbl_old_VPC.Name = "lbl_old_VPC"
        Me.lbl_old_VPC.Size = New System.Drawing.Size(113, 28)
        Me.lbl_old_VPC.TabIndex = 5
        Me.lbl_old_VPC.Text = "40,90"
        Me.lbl_old_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_old_pdv_postotak
        '
        Me.lbl_old_pdv_postotak.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_old_pdv_postotak.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_old_pdv_postotak.Location = New System.Drawing.Point(283, 28)
        Me.lbl_old_pdv_postotak.Name = "lbl_old_pdv_postotak"
        Me.lbl_old_pdv_postotak.Size = New System.Drawing.Size(10, 28)
        Me.lbl_old_pdv_postotak.TabIndex = 2
        Me.lbl_old_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_old_pdv_postotak.Visible = False
        '
        'lbl_old_pdv_ID
        '
        Me.lbl_old_pdv_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_old_pdv_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_old_pdv_ID.Location = New System.Drawing.Point(294, 28)
        Me.lbl_old_pdv_ID.Name = "lbl_old_pdv_ID"
        Me.lbl_old_pdv_ID.Size = New System.Drawing.Size(13, 28)
        Me.lbl_old_pdv_ID.TabIndex = 3
        Me.lbl_old_pdv_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_old_pdv_ID.Visible = False
        '
        'lblStat_5_1
        '
        Me.lblStat_5_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_5_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_5_1.Location = New System.Drawing.Point(10, 28)
        Me.lblStat_5_1.Name = "lblStat_5_1"
        Me.lblStat_5_1.Size = New System.Drawing.Size(124, 28)
        Me.lblStat_5_1.TabIndex = 0
        Me.lblStat_5_1.Text = "x pdv grupa:"
        Me.lblStat_5_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_old_pdv_grupa
        '
        Me.lbl_old_pdv_grupa.AutoEllipsis = True
        Me.lbl_old_pdv_grupa.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_old_pdv_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_old_pdv_grupa.Location = New System.Drawing.Point(135, 28)
        Me.lbl_old_pdv_grupa.Name = "lbl_old_pdv_grupa"
        Me.lbl_old_pdv_grupa.Size = New System.Drawing.Size(147, 28)
        Me.lbl_old_pdv_grupa.TabIndex = 1
        Me.lbl_old_pdv_grupa.Text = "x PDV (25%)"
        Me.lbl_old_pdv_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_OldPrices
        '
        Me.GroupBox_OldPrices.Controls.Add(Me.lblStat_5_5)
        Me.GroupBox_OldPrices.Controls.Add(Me.lbl_old_pov_naknada)
        Me.GroupBox_OldPrices.Controls.Add(Me.lbl_old_pdv_postotak)
        Me.GroupBox_OldPrices.Controls.Add(Me.lblStat_5_1)
        Me.GroupBox_OldPrices.Controls.Add(Me.lblStat_5_3)
        Me.GroupBox_OldPrices.Controls.Add(Me.lbl_old_pdv_ID)
        Me.GroupBox_OldPrices.Controls.Add(Me.lbl_old_MPC)
        Me.GroupBox_OldPrices.Controls.Add(Me.lbl_old_pdv_grupa)
        Me.GroupBox_OldPrices.Controls.Add(Me.lblStat_5_2)
        Me.GroupBox_OldPrices.Controls.Add(Me.lbl_old_VPC)
        Me.GroupBox_OldPrices.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_OldPrices.Location = New System.Drawing.Point(378, 321)
        Me.GroupBox_OldPrices.Name = "GroupBox_OldPrices"
        Me.GroupBox_OldPrices.Size = New System.Drawing.Size(326, 205)
        Me.GroupBox_OldPrices.TabIndex = 5
        Me.GroupBox_OldPrices.TabStop = False
        Me.GroupBox_OldPrices.Text = "x Trenutne cijene:"
        '
        'lblStat_5_5
        '
        Me.lblStat_5_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_5_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_5_5.Location = New System.Drawing.Point(10, 60)
        Me.lblStat_5_5.Name = "lblStat_5_5"
        Me.lblStat_5_5.Size = New System.Drawing.Size(124, 28)
        Me.lblStat_5_5.TabIndex = 15
        Me.lblStat_5_5.Text = "x Pov.nak.:"
        Me.lblStat_5_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_old_pov_naknada
        '
        Me.lbl_old_pov_naknada.AutoEllipsis = True
        Me.lbl_old_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_old_pov_naknada.ForeColor = System.Drawing.Color.White
        Me.lbl_old_pov_naknada.Location = New System.Drawing.Point(135, 60)
        Me.lbl_old_pov_naknada.Name = "lbl_old_pov_naknada"
        Me.lbl_old_pov_naknada.Size = New System.Drawing.Size(172, 28)
        Me.lbl_old_pov_naknada.TabIndex = 16
        Me.lbl_old_pov_naknada.Text = "x 0,50"
        Me.lbl_old_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_Zaduzenja
        '
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_4)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_pov_naknada)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_3)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_MPC)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_2)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_PDV)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_1)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_VPC)
        Me.GroupBox_Zaduzenja.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Zaduzenja.Location = New System.Drawing.Point(11, 532)
        Me.GroupBox_Zaduzenja.Name = "GroupBox_Zaduzenja"
        Me.GroupBox_Zaduzenja.Size = New System.Drawing.Size(693, 95)
        Me.GroupBox_Zaduzenja.TabIndex = 4
        Me.GroupBox_Zaduzenja.TabStop = False
        Me.GroupBox_Zaduzenja.Text = "x Iznosi zaduzenja"
        '
        'lblStat_6_4
        '
        Me.lblStat_6_4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_4.Location = New System.Drawing.Point(379, 28)
        Me.lblStat_6_4.Name = "lblStat_6_4"
        Me.lblStat_6_4.Size = New System.Drawing.Size(156, 28)
        Me.lblStat_6_4.TabIndex = 6
        Me.lblStat_6_4.Text = "x Uk.pov.naknada:"
        Me.lblStat_6_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_pov_naknada
        '
        Me.lbl_zaduzenje_pov_naknada.AutoEllipsis = True
        Me.lbl_zaduzenje_pov_naknada.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_pov_naknada.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_pov_naknada.Location = New System.Drawing.Point(536, 28)
        Me.lbl_zaduzenje_pov_naknada.Name = "lbl_zaduzenje_pov_naknada"
        Me.lbl_zaduzenje_pov_naknada.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_pov_naknada.TabIndex = 7
        Me.lbl_zaduzenje_pov_naknada.Text = "40,90"
        Me.lbl_zaduzenje_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_6_3
        '
        Me.lblStat_6_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_3.Location = New System.Drawing.Point(377, 57)
        Me.lblStat_6_3.Name = "lblStat_6_3"
        Me.lblStat_6_3.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_6_3.TabIndex = 4
        Me.lblStat_6_3.Text = "x MPC zaduzenje:"
        Me.lblStat_6_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_MPC
        '
        Me.lbl_zaduzenje_MPC.AutoEllipsis = True
        Me.lbl_zaduzenje_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_MPC.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_MPC.Location = New System.Drawing.Point(536, 57)
        Me.lbl_zaduzenje_MPC.Name = "lbl_zaduzenje_MPC"
        Me.lbl_zaduzenje_MPC.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_MPC.TabIndex = 5
        Me.lbl_zaduzenje_MPC.Text = "40,90"
        Me.lbl_zaduzenje_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_6_2
        '
        Me.lblStat_6_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_2.Location = New System.Drawing.Point(16, 57)
        Me.lblStat_6_2.Name = "lblStat_6_2"
        Me.lblStat_6_2.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_6_2.TabIndex = 2
        Me.lblStat_6_2.Text = "x PDV zaduzenje:"
        Me.lblStat_6_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_PDV
        '
        Me.lbl_zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_PDV.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_PDV.Location = New System.Drawing.Point(175, 57)
        Me.lbl_zaduzenje_PDV.Name = "lbl_zaduzenje_PDV"
        Me.lbl_zaduzenje_PDV.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_PDV.TabIndex = 3
        Me.lbl_zaduzenje_PDV.Text = "40,90"
        Me.lbl_zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_6_1
        '
        Me.lblStat_6_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_1.Location = New System.Drawing.Point(16, 28)
        Me.lblStat_6_1.Name = "lblStat_6_1"
        Me.lblStat_6_1.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_6_1.TabIndex = 0
        Me.lblStat_6_1.Text = "x VPC zaduzenje:"
        Me.lblStat_6_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_VPC
        '
        Me.lbl_zaduzenje_VPC.AutoEllipsis = True
        Me.lbl_zaduzenje_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_VPC.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_VPC.Location = New System.Drawing.Point(175, 28)
        Me.lbl_zaduzenje_VPC.Name = "lbl_zaduzenje_VPC"
        Me.lbl_zaduzenje_VPC.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_VPC.TabIndex = 1
        Me.lbl_zaduzenje_VPC.Text = "40,90"
        Me.lbl_zaduzenje_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Skladiste_PRIMKA_Stavka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(715, 716)
        Me.Controls.Add(Me.GroupBox_Zaduzenja)
        Me.Controls.Add(Me.GroupBox_OldPrices)
        Me.Controls.Add(Me.GroupBox_Kalkulacija)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.GroupBox_Nabava)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.GroupBox_Ukupno)
        Me.Controls.Add(Me.GroupBox_Artikal)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_PRIMKA_Stavka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_PRIMKA_Stavka"
        Me.GroupBox_Artikal.ResumeLayout(False)
        Me.GroupBox_Ukupno.ResumeLayout(False)
        Me.GroupBox_Ukupno.PerformLayout()
        Me.GroupBox_Nabava.ResumeLayout(False)
        Me.GroupBox_Nabava.PerformLayout()
        Me.GroupBox_Kalkulacija.ResumeLayout(False)
        Me.GroupBox_Kalkulacija.PerformLayout()
        Me.GroupBox_OldPrices.ResumeLayout(False)
        Me.GroupBox_Zaduzenja.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
