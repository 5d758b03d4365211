Partial Class frm_Pregledi_RACUN_List_Special_Query
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pregledi_RACUN_List_Special_Query))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_stat3_time = New System.Windows.Forms.Label()
        Me.lbl_stat2_time = New System.Windows.Forms.Label()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat1_djelatnik = New System.Windows.Forms.Label()
        Me.lbl_stat1_nacin_placanja = New System.Windows.Forms.Label()
        Me.lbl_stat1_tvrtka = New System.Windows.Forms.Label()
        Me.lbl_stat1_narucitelj = New System.Windows.Forms.Label()
        Me.lbl_tvrtka_ID = New System.Windows.Forms.Label()
        Me.lbl_narucitelj_ID = New System.Windows.Forms.Label()
        Me.lbl_djelatnik_ID = New System.Windows.Forms.Label()
        Me.lbl_nacin_placanja_ID = New System.Windows.Forms.Label()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Date_Start = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_Datum_START = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfoMain_START = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLookMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.UltraButton_Date_End = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_Datum_END = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfoMain_END = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.txt_djelatnik = New System.Windows.Forms.TextBox()
        Me.UltraButton_Djelatnik_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Djelatnik_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Placanje_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Placanje_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_placanje = New System.Windows.Forms.TextBox()
        Me.UltraButton_Osoba_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Osoba_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_osoba = New System.Windows.Forms.TextBox()
        Me.UltraButton_Tvrtka_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tvrtka_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_tvrtka = New System.Windows.Forms.TextBox()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Kasa_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Kasa_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_kasa = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_kasa = New System.Windows.Forms.Label()
        Me.lbl_kasa_ID = New System.Windows.Forms.Label()
        Me.UltraButton_Artikli_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Artikli_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_artikal = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_artikal = New System.Windows.Forms.Label()
        Me.lbl_artikal_ID = New System.Windows.Forms.Label()
        Me.UltraButton_Popust_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Popust_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_popust = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_popust = New System.Windows.Forms.Label()
        Me.lbl_popust_ID = New System.Windows.Forms.Label()
        Me.UltraButton_Grupa_Artikala_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Grupa_Artikala_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_grupa_artikala = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_grupa_artikala = New System.Windows.Forms.Label()
        Me.lbl_grupa_artikala_ID = New System.Windows.Forms.Label()
        Me.UltraButton_Napojnica_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Napojnica_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_napojnica = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_napojnica = New System.Windows.Forms.Label()
        Me.lbl_napojnica_ID = New System.Windows.Forms.Label()
        Me.UltraButton_Fiskalizacija_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Fiskalizacija_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_fiskalizacija = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_fiskalizacija = New System.Windows.Forms.Label()
        Me.lbl_fiskalizacija_ID = New System.Windows.Forms.Label()
        CType(Me.UltraCalCombo_Datum_START, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalCombo_Datum_END, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_stat3_time
        '
        Me.lbl_stat3_time.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat3_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3_time.Location = New System.Drawing.Point(12, 97)
        Me.lbl_stat3_time.Name = "lbl_stat3_time"
        Me.lbl_stat3_time.Size = New System.Drawing.Size(139, 21)
        Me.lbl_stat3_time.TabIndex = 4
        Me.lbl_stat3_time.Text = "x Zavrsni dan:"
        Me.lbl_stat3_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2_time
        '
        Me.lbl_stat2_time.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat2_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2_time.Location = New System.Drawing.Point(12, 54)
        Me.lbl_stat2_time.Name = "lbl_stat2_time"
        Me.lbl_stat2_time.Size = New System.Drawing.Size(139, 21)
        Me.lbl_stat2_time.TabIndex = 1
        Me.lbl_stat2_time.Text = "x Pocetni dan:"
        Me.lbl_stat2_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 616)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(619, 26)
        Me.lab_F_options_1.TabIndex = 55
        Me.lab_F_options_1.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_description.Location = New System.Drawing.Point(9, 3)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(598, 42)
        Me.lbl_description.TabIndex = 0
        Me.lbl_description.Text = "Odaberite prikaz liste racuna prema jednom ili vise ponudjenih kriterija. Odaberi" & _
            "te kriterije koje zelite ukljuciti u fitriranje racuna. Neki text ide ovdje."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1_djelatnik
        '
        Me.lbl_stat1_djelatnik.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_djelatnik.Location = New System.Drawing.Point(12, 141)
        Me.lbl_stat1_djelatnik.Name = "lbl_stat1_djelatnik"
        Me.lbl_stat1_djelatnik.Size = New System.Drawing.Size(140, 31)
        Me.lbl_stat1_djelatnik.TabIndex = 7
        Me.lbl_stat1_djelatnik.Text = "x Djelatnik:"
        Me.lbl_stat1_djelatnik.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_nacin_placanja
        '
        Me.lbl_stat1_nacin_placanja.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_nacin_placanja.Location = New System.Drawing.Point(12, 182)
        Me.lbl_stat1_nacin_placanja.Name = "lbl_stat1_nacin_placanja"
        Me.lbl_stat1_nacin_placanja.Size = New System.Drawing.Size(140, 31)
        Me.lbl_stat1_nacin_placanja.TabIndex = 11
        Me.lbl_stat1_nacin_placanja.Text = "x Placanje:"
        Me.lbl_stat1_nacin_placanja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_tvrtka
        '
        Me.lbl_stat1_tvrtka.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_tvrtka.Location = New System.Drawing.Point(12, 225)
        Me.lbl_stat1_tvrtka.Name = "lbl_stat1_tvrtka"
        Me.lbl_stat1_tvrtka.Size = New System.Drawing.Size(140, 31)
        Me.lbl_stat1_tvrtka.TabIndex = 16
        Me.lbl_stat1_tvrtka.Text = "x Tvrtka:"
        Me.lbl_stat1_tvrtka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_narucitelj
        '
        Me.lbl_stat1_narucitelj.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_narucitelj.Location = New System.Drawing.Point(12, 266)
        Me.lbl_stat1_narucitelj.Name = "lbl_stat1_narucitelj"
        Me.lbl_stat1_narucitelj.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_narucitelj.TabIndex = 21
        Me.lbl_stat1_narucitelj.Text = "x Osoba:"
        Me.lbl_stat1_narucitelj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tvrtka_ID
        '
        Me.lbl_tvrtka_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_tvrtka_ID.Location = New System.Drawing.Point(12, 255)
        Me.lbl_tvrtka_ID.Name = "lbl_tvrtka_ID"
        Me.lbl_tvrtka_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_tvrtka_ID.TabIndex = 22
        Me.lbl_tvrtka_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_tvrtka_ID.Visible = False
        '
        'lbl_narucitelj_ID
        '
        Me.lbl_narucitelj_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_ID.Location = New System.Drawing.Point(13, 297)
        Me.lbl_narucitelj_ID.Name = "lbl_narucitelj_ID"
        Me.lbl_narucitelj_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_narucitelj_ID.TabIndex = 27
        Me.lbl_narucitelj_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_narucitelj_ID.Visible = False
        '
        'lbl_djelatnik_ID
        '
        Me.lbl_djelatnik_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_djelatnik_ID.Location = New System.Drawing.Point(12, 201)
        Me.lbl_djelatnik_ID.Name = "lbl_djelatnik_ID"
        Me.lbl_djelatnik_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_djelatnik_ID.TabIndex = 12
        Me.lbl_djelatnik_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_djelatnik_ID.Visible = False
        '
        'lbl_nacin_placanja_ID
        '
        Me.lbl_nacin_placanja_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nacin_placanja_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_nacin_placanja_ID.Location = New System.Drawing.Point(12, 244)
        Me.lbl_nacin_placanja_ID.Name = "lbl_nacin_placanja_ID"
        Me.lbl_nacin_placanja_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_nacin_placanja_ID.TabIndex = 17
        Me.lbl_nacin_placanja_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_nacin_placanja_ID.Visible = False
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance1
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(11, 563)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance2
        Me.UltraButton_down.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_down.TabIndex = 58
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.Gray
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance3
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(158, 563)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance4
        Me.UltraButton_up.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_up.TabIndex = 59
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance5
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(460, 563)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance6
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_Cancel.TabIndex = 61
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
        Me.UltraButton_OK.Location = New System.Drawing.Point(304, 563)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance8
        Me.UltraButton_OK.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_OK.TabIndex = 60
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Date_Start
        '
        Me.UltraButton_Date_Start.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Date_Start.Appearance = Appearance9
        Me.UltraButton_Date_Start.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Date_Start.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Date_Start.Location = New System.Drawing.Point(447, 50)
        Me.UltraButton_Date_Start.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Date_Start.Name = "UltraButton_Date_Start"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Date_Start.PressedAppearance = Appearance10
        Me.UltraButton_Date_Start.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Date_Start.TabIndex = 3
        Me.UltraButton_Date_Start.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_Datum_START
        '
        Me.UltraCalCombo_Datum_START.AllowNull = False
        Me.UltraCalCombo_Datum_START.CalendarInfo = Me.UltraCalendarInfoMain_START
        Me.UltraCalCombo_Datum_START.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_Datum_START.DateButtons.Add(DateButton3)
        Me.UltraCalCombo_Datum_START.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_Datum_START.Location = New System.Drawing.Point(157, 50)
        Me.UltraCalCombo_Datum_START.Name = "UltraCalCombo_Datum_START"
        Me.UltraCalCombo_Datum_START.NonAutoSizeHeight = 30
        Me.UltraCalCombo_Datum_START.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_Datum_START.Size = New System.Drawing.Size(281, 30)
        Me.UltraCalCombo_Datum_START.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_Datum_START.TabIndex = 2
        Me.UltraCalCombo_Datum_START.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_Datum_START.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfoMain_START
        '
        Me.UltraCalendarInfoMain_START.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfoMain_START.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfoMain_START.MaxSelectedDays = 1
        Me.UltraCalendarInfoMain_START.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraCalendarLookMain
        '
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraCalendarLookMain.MonthAppearance = Appearance11
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraCalendarLookMain.MonthHeaderAppearance = Appearance12
        '
        'UltraButton_Date_End
        '
        Me.UltraButton_Date_End.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Date_End.Appearance = Appearance13
        Me.UltraButton_Date_End.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Date_End.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Date_End.Location = New System.Drawing.Point(447, 93)
        Me.UltraButton_Date_End.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Date_End.Name = "UltraButton_Date_End"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Date_End.PressedAppearance = Appearance14
        Me.UltraButton_Date_End.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Date_End.TabIndex = 6
        Me.UltraButton_Date_End.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_Datum_END
        '
        Me.UltraCalCombo_Datum_END.AllowNull = False
        Me.UltraCalCombo_Datum_END.CalendarInfo = Me.UltraCalendarInfoMain_END
        Me.UltraCalCombo_Datum_END.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_Datum_END.DateButtons.Add(DateButton4)
        Me.UltraCalCombo_Datum_END.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_Datum_END.Location = New System.Drawing.Point(157, 93)
        Me.UltraCalCombo_Datum_END.Name = "UltraCalCombo_Datum_END"
        Me.UltraCalCombo_Datum_END.NonAutoSizeHeight = 30
        Me.UltraCalCombo_Datum_END.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_Datum_END.Size = New System.Drawing.Size(281, 30)
        Me.UltraCalCombo_Datum_END.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_Datum_END.TabIndex = 5
        Me.UltraCalCombo_Datum_END.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_Datum_END.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfoMain_END
        '
        Me.UltraCalendarInfoMain_END.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfoMain_END.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfoMain_END.MaxSelectedDays = 1
        Me.UltraCalendarInfoMain_END.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'txt_djelatnik
        '
        Me.txt_djelatnik.BackColor = System.Drawing.Color.White
        Me.txt_djelatnik.ForeColor = System.Drawing.Color.Black
        Me.txt_djelatnik.Location = New System.Drawing.Point(157, 141)
        Me.txt_djelatnik.MaxLength = 30
        Me.txt_djelatnik.Name = "txt_djelatnik"
        Me.txt_djelatnik.ReadOnly = True
        Me.txt_djelatnik.Size = New System.Drawing.Size(281, 30)
        Me.txt_djelatnik.TabIndex = 8
        '
        'UltraButton_Djelatnik_CLEAR
        '
        Me.UltraButton_Djelatnik_CLEAR.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Djelatnik_CLEAR.Appearance = Appearance15
        Me.UltraButton_Djelatnik_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Djelatnik_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Djelatnik_CLEAR.Location = New System.Drawing.Point(530, 136)
        Me.UltraButton_Djelatnik_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Djelatnik_CLEAR.Name = "UltraButton_Djelatnik_CLEAR"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Djelatnik_CLEAR.PressedAppearance = Appearance16
        Me.UltraButton_Djelatnik_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Djelatnik_CLEAR.TabIndex = 10
        Me.UltraButton_Djelatnik_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Djelatnik_SELECT
        '
        Me.UltraButton_Djelatnik_SELECT.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Djelatnik_SELECT.Appearance = Appearance17
        Me.UltraButton_Djelatnik_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Djelatnik_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Djelatnik_SELECT.Location = New System.Drawing.Point(446, 136)
        Me.UltraButton_Djelatnik_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Djelatnik_SELECT.Name = "UltraButton_Djelatnik_SELECT"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Djelatnik_SELECT.PressedAppearance = Appearance18
        Me.UltraButton_Djelatnik_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Djelatnik_SELECT.TabIndex = 9
        Me.UltraButton_Djelatnik_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Placanje_CLEAR
        '
        Me.UltraButton_Placanje_CLEAR.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Placanje_CLEAR.Appearance = Appearance19
        Me.UltraButton_Placanje_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Placanje_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Placanje_CLEAR.Location = New System.Drawing.Point(530, 178)
        Me.UltraButton_Placanje_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Placanje_CLEAR.Name = "UltraButton_Placanje_CLEAR"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Placanje_CLEAR.PressedAppearance = Appearance20
        Me.UltraButton_Placanje_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Placanje_CLEAR.TabIndex = 15
        Me.UltraButton_Placanje_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Placanje_SELECT
        '
        Me.UltraButton_Placanje_SELECT.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Placanje_SELECT.Appearance = Appearance21
        Me.UltraButton_Placanje_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Placanje_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Placanje_SELECT.Location = New System.Drawing.Point(446, 178)
        Me.UltraButton_Placanje_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Placanje_SELECT.Name = "UltraButton_Placanje_SELECT"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Placanje_SELECT.PressedAppearance = Appearance22
        Me.UltraButton_Placanje_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Placanje_SELECT.TabIndex = 14
        Me.UltraButton_Placanje_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_placanje
        '
        Me.txt_placanje.BackColor = System.Drawing.Color.White
        Me.txt_placanje.ForeColor = System.Drawing.Color.Black
        Me.txt_placanje.Location = New System.Drawing.Point(158, 183)
        Me.txt_placanje.MaxLength = 30
        Me.txt_placanje.Name = "txt_placanje"
        Me.txt_placanje.ReadOnly = True
        Me.txt_placanje.Size = New System.Drawing.Size(281, 30)
        Me.txt_placanje.TabIndex = 13
        '
        'UltraButton_Osoba_CLEAR
        '
        Me.UltraButton_Osoba_CLEAR.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Osoba_CLEAR.Appearance = Appearance23
        Me.UltraButton_Osoba_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Osoba_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Osoba_CLEAR.Location = New System.Drawing.Point(530, 262)
        Me.UltraButton_Osoba_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Osoba_CLEAR.Name = "UltraButton_Osoba_CLEAR"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Osoba_CLEAR.PressedAppearance = Appearance24
        Me.UltraButton_Osoba_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Osoba_CLEAR.TabIndex = 25
        Me.UltraButton_Osoba_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Osoba_SELECT
        '
        Me.UltraButton_Osoba_SELECT.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Osoba_SELECT.Appearance = Appearance25
        Me.UltraButton_Osoba_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Osoba_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Osoba_SELECT.Location = New System.Drawing.Point(446, 262)
        Me.UltraButton_Osoba_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Osoba_SELECT.Name = "UltraButton_Osoba_SELECT"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Osoba_SELECT.PressedAppearance = Appearance26
        Me.UltraButton_Osoba_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Osoba_SELECT.TabIndex = 24
        Me.UltraButton_Osoba_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_osoba
        '
        Me.txt_osoba.BackColor = System.Drawing.Color.White
        Me.txt_osoba.ForeColor = System.Drawing.Color.Black
        Me.txt_osoba.Location = New System.Drawing.Point(158, 267)
        Me.txt_osoba.MaxLength = 30
        Me.txt_osoba.Name = "txt_osoba"
        Me.txt_osoba.ReadOnly = True
        Me.txt_osoba.Size = New System.Drawing.Size(281, 30)
        Me.txt_osoba.TabIndex = 23
        '
        'UltraButton_Tvrtka_CLEAR
        '
        Me.UltraButton_Tvrtka_CLEAR.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Tvrtka_CLEAR.Appearance = Appearance27
        Me.UltraButton_Tvrtka_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Tvrtka_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Tvrtka_CLEAR.Location = New System.Drawing.Point(530, 220)
        Me.UltraButton_Tvrtka_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Tvrtka_CLEAR.Name = "UltraButton_Tvrtka_CLEAR"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tvrtka_CLEAR.PressedAppearance = Appearance28
        Me.UltraButton_Tvrtka_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Tvrtka_CLEAR.TabIndex = 20
        Me.UltraButton_Tvrtka_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tvrtka_SELECT
        '
        Me.UltraButton_Tvrtka_SELECT.AcceptsFocus = False
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.ForeColor = System.Drawing.Color.White
        Appearance29.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Tvrtka_SELECT.Appearance = Appearance29
        Me.UltraButton_Tvrtka_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Tvrtka_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Tvrtka_SELECT.Location = New System.Drawing.Point(446, 220)
        Me.UltraButton_Tvrtka_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Tvrtka_SELECT.Name = "UltraButton_Tvrtka_SELECT"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tvrtka_SELECT.PressedAppearance = Appearance30
        Me.UltraButton_Tvrtka_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Tvrtka_SELECT.TabIndex = 19
        Me.UltraButton_Tvrtka_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_tvrtka
        '
        Me.txt_tvrtka.BackColor = System.Drawing.Color.White
        Me.txt_tvrtka.ForeColor = System.Drawing.Color.Black
        Me.txt_tvrtka.Location = New System.Drawing.Point(158, 225)
        Me.txt_tvrtka.MaxLength = 30
        Me.txt_tvrtka.Name = "txt_tvrtka"
        Me.txt_tvrtka.ReadOnly = True
        Me.txt_tvrtka.Size = New System.Drawing.Size(281, 30)
        Me.txt_tvrtka.TabIndex = 18
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 590)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(619, 26)
        Me.lab_F_options_2.TabIndex = 56
        Me.lab_F_options_2.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Kasa_CLEAR
        '
        Me.UltraButton_Kasa_CLEAR.AcceptsFocus = False
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.ForeColor = System.Drawing.Color.White
        Appearance35.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        Appearance35.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance35.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Kasa_CLEAR.Appearance = Appearance35
        Me.UltraButton_Kasa_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Kasa_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Kasa_CLEAR.Location = New System.Drawing.Point(530, 304)
        Me.UltraButton_Kasa_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Kasa_CLEAR.Name = "UltraButton_Kasa_CLEAR"
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Kasa_CLEAR.PressedAppearance = Appearance36
        Me.UltraButton_Kasa_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Kasa_CLEAR.TabIndex = 30
        Me.UltraButton_Kasa_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Kasa_SELECT
        '
        Me.UltraButton_Kasa_SELECT.AcceptsFocus = False
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.ForeColor = System.Drawing.Color.White
        Appearance37.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Kasa_SELECT.Appearance = Appearance37
        Me.UltraButton_Kasa_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Kasa_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Kasa_SELECT.Location = New System.Drawing.Point(446, 304)
        Me.UltraButton_Kasa_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Kasa_SELECT.Name = "UltraButton_Kasa_SELECT"
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Kasa_SELECT.PressedAppearance = Appearance38
        Me.UltraButton_Kasa_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Kasa_SELECT.TabIndex = 29
        Me.UltraButton_Kasa_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_kasa
        '
        Me.txt_kasa.BackColor = System.Drawing.Color.White
        Me.txt_kasa.ForeColor = System.Drawing.Color.Black
        Me.txt_kasa.Location = New System.Drawing.Point(158, 309)
        Me.txt_kasa.MaxLength = 30
        Me.txt_kasa.Name = "txt_kasa"
        Me.txt_kasa.ReadOnly = True
        Me.txt_kasa.Size = New System.Drawing.Size(281, 30)
        Me.txt_kasa.TabIndex = 28
        '
        'lbl_stat1_kasa
        '
        Me.lbl_stat1_kasa.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_kasa.Location = New System.Drawing.Point(12, 308)
        Me.lbl_stat1_kasa.Name = "lbl_stat1_kasa"
        Me.lbl_stat1_kasa.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_kasa.TabIndex = 26
        Me.lbl_stat1_kasa.Text = "x Kasa:"
        Me.lbl_stat1_kasa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kasa_ID
        '
        Me.lbl_kasa_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kasa_ID.Location = New System.Drawing.Point(13, 339)
        Me.lbl_kasa_ID.Name = "lbl_kasa_ID"
        Me.lbl_kasa_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_kasa_ID.TabIndex = 32
        Me.lbl_kasa_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_kasa_ID.Visible = False
        '
        'UltraButton_Artikli_CLEAR
        '
        Me.UltraButton_Artikli_CLEAR.AcceptsFocus = False
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Artikli_CLEAR.Appearance = Appearance31
        Me.UltraButton_Artikli_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Artikli_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Artikli_CLEAR.Location = New System.Drawing.Point(530, 346)
        Me.UltraButton_Artikli_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Artikli_CLEAR.Name = "UltraButton_Artikli_CLEAR"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Artikli_CLEAR.PressedAppearance = Appearance32
        Me.UltraButton_Artikli_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Artikli_CLEAR.TabIndex = 35
        Me.UltraButton_Artikli_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Artikli_SELECT
        '
        Me.UltraButton_Artikli_SELECT.AcceptsFocus = False
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.ForeColor = System.Drawing.Color.White
        Appearance33.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Artikli_SELECT.Appearance = Appearance33
        Me.UltraButton_Artikli_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Artikli_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Artikli_SELECT.Location = New System.Drawing.Point(446, 346)
        Me.UltraButton_Artikli_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Artikli_SELECT.Name = "UltraButton_Artikli_SELECT"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Artikli_SELECT.PressedAppearance = Appearance34
        Me.UltraButton_Artikli_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Artikli_SELECT.TabIndex = 34
        Me.UltraButton_Artikli_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_artikal
        '
        Me.txt_artikal.BackColor = System.Drawing.Color.White
        Me.txt_artikal.ForeColor = System.Drawing.Color.Black
        Me.txt_artikal.Location = New System.Drawing.Point(158, 351)
        Me.txt_artikal.MaxLength = 30
        Me.txt_artikal.Name = "txt_artikal"
        Me.txt_artikal.ReadOnly = True
        Me.txt_artikal.Size = New System.Drawing.Size(281, 30)
        Me.txt_artikal.TabIndex = 33
        '
        'lbl_stat1_artikal
        '
        Me.lbl_stat1_artikal.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_artikal.Location = New System.Drawing.Point(12, 350)
        Me.lbl_stat1_artikal.Name = "lbl_stat1_artikal"
        Me.lbl_stat1_artikal.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_artikal.TabIndex = 31
        Me.lbl_stat1_artikal.Text = "x Artikal:"
        Me.lbl_stat1_artikal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_ID
        '
        Me.lbl_artikal_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_ID.Location = New System.Drawing.Point(13, 380)
        Me.lbl_artikal_ID.Name = "lbl_artikal_ID"
        Me.lbl_artikal_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_artikal_ID.TabIndex = 37
        Me.lbl_artikal_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_artikal_ID.Visible = False
        '
        'UltraButton_Popust_CLEAR
        '
        Me.UltraButton_Popust_CLEAR.AcceptsFocus = False
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.ForeColor = System.Drawing.Color.White
        Appearance47.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Popust_CLEAR.Appearance = Appearance47
        Me.UltraButton_Popust_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Popust_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Popust_CLEAR.Location = New System.Drawing.Point(530, 430)
        Me.UltraButton_Popust_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Popust_CLEAR.Name = "UltraButton_Popust_CLEAR"
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_CLEAR.PressedAppearance = Appearance46
        Me.UltraButton_Popust_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Popust_CLEAR.TabIndex = 45
        Me.UltraButton_Popust_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Popust_SELECT
        '
        Me.UltraButton_Popust_SELECT.AcceptsFocus = False
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.FontData.BoldAsString = "True"
        Appearance49.ForeColor = System.Drawing.Color.White
        Appearance49.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Popust_SELECT.Appearance = Appearance49
        Me.UltraButton_Popust_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Popust_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Popust_SELECT.Location = New System.Drawing.Point(446, 430)
        Me.UltraButton_Popust_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Popust_SELECT.Name = "UltraButton_Popust_SELECT"
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_SELECT.PressedAppearance = Appearance48
        Me.UltraButton_Popust_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Popust_SELECT.TabIndex = 44
        Me.UltraButton_Popust_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_popust
        '
        Me.txt_popust.BackColor = System.Drawing.Color.White
        Me.txt_popust.ForeColor = System.Drawing.Color.Black
        Me.txt_popust.Location = New System.Drawing.Point(158, 435)
        Me.txt_popust.MaxLength = 30
        Me.txt_popust.Name = "txt_popust"
        Me.txt_popust.ReadOnly = True
        Me.txt_popust.Size = New System.Drawing.Size(281, 30)
        Me.txt_popust.TabIndex = 43
        '
        'lbl_stat1_popust
        '
        Me.lbl_stat1_popust.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_popust.Location = New System.Drawing.Point(12, 434)
        Me.lbl_stat1_popust.Name = "lbl_stat1_popust"
        Me.lbl_stat1_popust.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_popust.TabIndex = 41
        Me.lbl_stat1_popust.Text = "x Popust:"
        Me.lbl_stat1_popust.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_popust_ID
        '
        Me.lbl_popust_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_popust_ID.Location = New System.Drawing.Point(13, 464)
        Me.lbl_popust_ID.Name = "lbl_popust_ID"
        Me.lbl_popust_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_popust_ID.TabIndex = 50
        Me.lbl_popust_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_popust_ID.Visible = False
        '
        'UltraButton_Grupa_Artikala_CLEAR
        '
        Me.UltraButton_Grupa_Artikala_CLEAR.AcceptsFocus = False
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.White
        Appearance39.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Grupa_Artikala_CLEAR.Appearance = Appearance39
        Me.UltraButton_Grupa_Artikala_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Grupa_Artikala_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Grupa_Artikala_CLEAR.Location = New System.Drawing.Point(530, 388)
        Me.UltraButton_Grupa_Artikala_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Grupa_Artikala_CLEAR.Name = "UltraButton_Grupa_Artikala_CLEAR"
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Grupa_Artikala_CLEAR.PressedAppearance = Appearance40
        Me.UltraButton_Grupa_Artikala_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Grupa_Artikala_CLEAR.TabIndex = 40
        Me.UltraButton_Grupa_Artikala_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Grupa_Artikala_SELECT
        '
        Me.UltraButton_Grupa_Artikala_SELECT.AcceptsFocus = False
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Grupa_Artikala_SELECT.Appearance = Appearance41
        Me.UltraButton_Grupa_Artikala_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Grupa_Artikala_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Grupa_Artikala_SELECT.Location = New System.Drawing.Point(446, 388)
        Me.UltraButton_Grupa_Artikala_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Grupa_Artikala_SELECT.Name = "UltraButton_Grupa_Artikala_SELECT"
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Grupa_Artikala_SELECT.PressedAppearance = Appearance42
        Me.UltraButton_Grupa_Artikala_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Grupa_Artikala_SELECT.TabIndex = 39
        Me.UltraButton_Grupa_Artikala_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_grupa_artikala
        '
        Me.txt_grupa_artikala.BackColor = System.Drawing.Color.White
        Me.txt_grupa_artikala.ForeColor = System.Drawing.Color.Black
        Me.txt_grupa_artikala.Location = New System.Drawing.Point(158, 393)
        Me.txt_grupa_artikala.MaxLength = 30
        Me.txt_grupa_artikala.Name = "txt_grupa_artikala"
        Me.txt_grupa_artikala.ReadOnly = True
        Me.txt_grupa_artikala.Size = New System.Drawing.Size(281, 30)
        Me.txt_grupa_artikala.TabIndex = 38
        '
        'lbl_stat1_grupa_artikala
        '
        Me.lbl_stat1_grupa_artikala.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1_grupa_artikala.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_grupa_artikala.Location = New System.Drawing.Point(12, 392)
        Me.lbl_stat1_grupa_artikala.Name = "lbl_stat1_grupa_artikala"
        Me.lbl_stat1_grupa_artikala.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_grupa_artikala.TabIndex = 36
        Me.lbl_stat1_grupa_artikala.Text = "x Grupa artikala:"
        Me.lbl_stat1_grupa_artikala.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_grupa_artikala_ID
        '
        Me.lbl_grupa_artikala_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_grupa_artikala_ID.Location = New System.Drawing.Point(13, 423)
        Me.lbl_grupa_artikala_ID.Name = "lbl_grupa_artikala_ID"
        Me.lbl_grupa_artikala_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_grupa_artikala_ID.TabIndex = 42
        Me.lbl_grupa_artikala_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_grupa_artikala_ID.Visible = False
        '
        'UltraButton_Napojnica_CLEAR
        '
        Me.UltraButton_Napojnica_CLEAR.AcceptsFocus = False
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance51.FontData.BoldAsString = "True"
        Appearance51.ForeColor = System.Drawing.Color.White
        Appearance51.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance51.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Napojnica_CLEAR.Appearance = Appearance51
        Me.UltraButton_Napojnica_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Napojnica_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Napojnica_CLEAR.Location = New System.Drawing.Point(530, 472)
        Me.UltraButton_Napojnica_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Napojnica_CLEAR.Name = "UltraButton_Napojnica_CLEAR"
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Napojnica_CLEAR.PressedAppearance = Appearance52
        Me.UltraButton_Napojnica_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Napojnica_CLEAR.TabIndex = 49
        Me.UltraButton_Napojnica_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Napojnica_SELECT
        '
        Me.UltraButton_Napojnica_SELECT.AcceptsFocus = False
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance53.FontData.BoldAsString = "True"
        Appearance53.ForeColor = System.Drawing.Color.White
        Appearance53.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance53.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance53.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Napojnica_SELECT.Appearance = Appearance53
        Me.UltraButton_Napojnica_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Napojnica_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Napojnica_SELECT.Location = New System.Drawing.Point(446, 472)
        Me.UltraButton_Napojnica_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Napojnica_SELECT.Name = "UltraButton_Napojnica_SELECT"
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Napojnica_SELECT.PressedAppearance = Appearance54
        Me.UltraButton_Napojnica_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Napojnica_SELECT.TabIndex = 48
        Me.UltraButton_Napojnica_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_napojnica
        '
        Me.txt_napojnica.BackColor = System.Drawing.Color.White
        Me.txt_napojnica.ForeColor = System.Drawing.Color.Black
        Me.txt_napojnica.Location = New System.Drawing.Point(158, 477)
        Me.txt_napojnica.MaxLength = 30
        Me.txt_napojnica.Name = "txt_napojnica"
        Me.txt_napojnica.ReadOnly = True
        Me.txt_napojnica.Size = New System.Drawing.Size(281, 30)
        Me.txt_napojnica.TabIndex = 47
        '
        'lbl_stat1_napojnica
        '
        Me.lbl_stat1_napojnica.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_napojnica.Location = New System.Drawing.Point(12, 476)
        Me.lbl_stat1_napojnica.Name = "lbl_stat1_napojnica"
        Me.lbl_stat1_napojnica.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_napojnica.TabIndex = 46
        Me.lbl_stat1_napojnica.Text = "x Napojnica:"
        Me.lbl_stat1_napojnica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_napojnica_ID
        '
        Me.lbl_napojnica_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napojnica_ID.Location = New System.Drawing.Point(13, 505)
        Me.lbl_napojnica_ID.Name = "lbl_napojnica_ID"
        Me.lbl_napojnica_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_napojnica_ID.TabIndex = 57
        Me.lbl_napojnica_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_napojnica_ID.Visible = False
        '
        'UltraButton_Fiskalizacija_CLEAR
        '
        Me.UltraButton_Fiskalizacija_CLEAR.AcceptsFocus = False
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.FontData.BoldAsString = "True"
        Appearance43.ForeColor = System.Drawing.Color.White
        Appearance43.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Fiskalizacija_CLEAR.Appearance = Appearance43
        Me.UltraButton_Fiskalizacija_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Fiskalizacija_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Fiskalizacija_CLEAR.Location = New System.Drawing.Point(530, 514)
        Me.UltraButton_Fiskalizacija_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Fiskalizacija_CLEAR.Name = "UltraButton_Fiskalizacija_CLEAR"
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Fiskalizacija_CLEAR.PressedAppearance = Appearance44
        Me.UltraButton_Fiskalizacija_CLEAR.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Fiskalizacija_CLEAR.TabIndex = 54
        Me.UltraButton_Fiskalizacija_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Fiskalizacija_SELECT
        '
        Me.UltraButton_Fiskalizacija_SELECT.AcceptsFocus = False
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.ForeColor = System.Drawing.Color.White
        Appearance45.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        Appearance45.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Fiskalizacija_SELECT.Appearance = Appearance45
        Me.UltraButton_Fiskalizacija_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Fiskalizacija_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Fiskalizacija_SELECT.Location = New System.Drawing.Point(446, 514)
        Me.UltraButton_Fiskalizacija_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Fiskalizacija_SELECT.Name = "UltraButton_Fiskalizacija_SELECT"
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Fiskalizacija_SELECT.PressedAppearance = Appearance50
        Me.UltraButton_Fiskalizacija_SELECT.Size = New System.Drawing.Size(80, 40)
        Me.UltraButton_Fiskalizacija_SELECT.TabIndex = 53
        Me.UltraButton_Fiskalizacija_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_fiskalizacija
        '
        Me.txt_fiskalizacija.BackColor = System.Drawing.Color.White
        Me.txt_fiskalizacija.ForeColor = System.Drawing.Color.Black
        Me.txt_fiskalizacija.Location = New System.Drawing.Point(158, 519)
        Me.txt_fiskalizacija.MaxLength = 30
        Me.txt_fiskalizacija.Name = "txt_fiskalizacija"
        Me.txt_fiskalizacija.ReadOnly = True
        Me.txt_fiskalizacija.Size = New System.Drawing.Size(281, 30)
        Me.txt_fiskalizacija.TabIndex = 52
        '
        'lbl_stat1_fiskalizacija
        '
        Me.lbl_stat1_fiskalizacija.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_fiskalizacija.Location = New System.Drawing.Point(12, 518)
        Me.lbl_stat1_fiskalizacija.Name = "lbl_stat1_fiskalizacija"
        Me.lbl_stat1_fiskalizacija.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_fiskalizacija.TabIndex = 51
        Me.lbl_stat1_fiskalizacija.Text = "x Fiskalizacija:"
        Me.lbl_stat1_fiskalizacija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_fiskalizacija_ID
        '
        Me.lbl_fiskalizacija_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_fiskalizacija_ID.Location = New System.Drawing.Point(12, 549)
        Me.lbl_fiskalizacija_ID.Name = "lbl_fiskalizacija_ID"
        Me.lbl_fiskalizacija_ID.Size = New System.Drawing.Size(28, 11)
        Me.lbl_fiskalizacija_ID.TabIndex = 62
        Me.lbl_fiskalizacija_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_fiskalizacija_ID.Visible = False
        '
        'frm_Pregledi_RACUN_List_Special_Query
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(618, 643)
        Me.Controls.Add(Me.lbl_fiskalizacija_ID)
        Me.Controls.Add(Me.UltraButton_Fiskalizacija_CLEAR)
        Me.Controls.Add(Me.UltraButton_Fiskalizacija_SELECT)
        Me.Controls.Add(Me.txt_fiskalizacija)
        Me.Controls.Add(Me.lbl_stat1_fiskalizacija)
        Me.Controls.Add(Me.lbl_napojnica_ID)
        Me.Controls.Add(Me.UltraButton_Napojnica_CLEAR)
        Me.Controls.Add(Me.UltraButton_Napojnica_SELECT)
        Me.Controls.Add(Me.txt_napojnica)
        Me.Controls.Add(Me.lbl_stat1_napojnica)
        Me.Controls.Add(Me.UltraButton_Grupa_Artikala_CLEAR)
        Me.Controls.Add(Me.UltraButton_Grupa_Artikala_SELECT)
        Me.Controls.Add(Me.txt_grupa_artikala)
        Me.Controls.Add(Me.lbl_stat1_grupa_artikala)
        Me.Controls.Add(Me.lbl_grupa_artikala_ID)
        Me.Controls.Add(Me.UltraButton_Popust_CLEAR)
        Me.Controls.Add(Me.UltraButton_Popust_SELECT)
        Me.Controls.Add(Me.txt_popust)
        Me.Controls.Add(Me.lbl_stat1_popust)
        Me.Controls.Add(Me.lbl_popust_ID)
        Me.Controls.Add(Me.UltraButton_Artikli_CLEAR)
        Me.Controls.Add(Me.UltraButton_Artikli_SELECT)
        Me.Controls.Add(Me.txt_artikal)
        Me.Controls.Add(Me.lbl_stat1_artikal)
        Me.Controls.Add(Me.lbl_artikal_ID)
        Me.Controls.Add(Me.UltraButton_Kasa_CLEAR)
        Me.Controls.Add(Me.UltraButton_Kasa_SELECT)
        Me.Controls.Add(Me.txt_kasa)
        Me.Controls.Add(Me.lbl_stat1_kasa)
        Me.Controls.Add(Me.lbl_kasa_ID)
        Me.Controls.Add(Me.UltraButton_Tvrtka_CLEAR)
        Me.Controls.Add(Me.UltraButton_Tvrtka_SELECT)
        Me.Controls.Add(Me.txt_tvrtka)
        Me.Controls.Add(Me.UltraButton_Osoba_CLEAR)
        Me.Controls.Add(Me.UltraButton_Osoba_SELECT)
        Me.Controls.Add(Me.txt_osoba)
        Me.Controls.Add(Me.UltraButton_Placanje_CLEAR)
        Me.Controls.Add(Me.UltraButton_Placanje_SELECT)
        Me.Controls.Add(Me.txt_placanje)
        Me.Controls.Add(Me.UltraButton_Djelatnik_CLEAR)
        Me.Controls.Add(Me.UltraButton_Djelatnik_SELECT)
        Me.Controls.Add(Me.txt_djelatnik)
        Me.Controls.Add(Me.UltraButton_Date_End)
        Me.Controls.Add(Me.UltraCalCombo_Datum_END)
        Me.Controls.Add(Me.UltraButton_Date_Start)
        Me.Controls.Add(Me.UltraCalCombo_Datum_START)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_stat1_narucitelj)
        Me.Controls.Add(Me.lbl_stat1_tvrtka)
        Me.Controls.Add(Me.lbl_stat1_nacin_placanja)
        Me.Controls.Add(Me.lbl_stat1_djelatnik)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat3_time)
        Me.Controls.Add(Me.lbl_stat2_time)
        Me.Controls.Add(Me.lbl_nacin_placanja_ID)
        Me.Controls.Add(Me.lbl_djelatnik_ID)
        Me.Controls.Add(Me.lbl_tvrtka_ID)
        Me.Controls.Add(Me.lbl_narucitelj_ID)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pregledi_RACUN_List_Special_Query"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pregledi_RACUN_List_Special_Query"
        CType(Me.UltraCalCombo_Datum_START, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalCombo_Datum_END, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
