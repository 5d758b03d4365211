Partial Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_INVENTURA_Item))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_nadnevak = New System.Windows.Forms.Label()
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_Stat_3 = New System.Windows.Forms.Label()
        Me.lbl_napomena = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.PanelMain2 = New System.Windows.Forms.Panel()
        Me.gbox_razlika_total = New System.Windows.Forms.GroupBox()
        Me.lbl_Stat_18 = New System.Windows.Forms.Label()
        Me.lbl_Stat_33 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Nabava_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_16 = New System.Windows.Forms.Label()
        Me.lbl_Stat_9 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Nabava_PDV = New System.Windows.Forms.Label()
        Me.lbl_Stat_32 = New System.Windows.Forms.Label()
        Me.lbl_Stat_17 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Zaduzenje_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Nabava_UKUPNO = New System.Windows.Forms.Label()
        Me.lbl_Stat_7 = New System.Windows.Forms.Label()
        Me.lbl_Stat_10 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lbl_Count_POVRATNA_NAKNADA = New System.Windows.Forms.Label()
        Me.lbl_Stat_8 = New System.Windows.Forms.Label()
        Me.lbl_Razlika_Zaduzenje_UKUPNO = New System.Windows.Forms.Label()
        Me.PanelGrid = New System.Windows.Forms.Panel()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.gbox_zateceno_total = New System.Windows.Forms.GroupBox()
        Me.lbl_Zateceno_Nabava_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_19 = New System.Windows.Forms.Label()
        Me.lbl_Stat_31 = New System.Windows.Forms.Label()
        Me.lbl_Stat_30 = New System.Windows.Forms.Label()
        Me.lbl_Stat_15 = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_13 = New System.Windows.Forms.Label()
        Me.lbl_Stat_12 = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_Zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_POVRATNA_NAKNADA = New System.Windows.Forms.Label()
        Me.lbl_Stat_14 = New System.Windows.Forms.Label()
        Me.lbl_Zateceno_Zaduzenje_UKUPNO = New System.Windows.Forms.Label()
        Me.UltraButton_UpisStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_BrisanjeStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_IzmjenaStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_opt_2 = New System.Windows.Forms.Label()
        Me.lbl_F_opt_1 = New System.Windows.Forms.Label()
        Me.lbl_sortBy = New System.Windows.Forms.Label()
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_GrupniUpisStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Prikaz = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_PonistiInventuru = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_KnjizenjeInventure = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_DefinicijaZaglavlja = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_broj = New System.Windows.Forms.Label()
        Me.lbl_Stat_2 = New System.Windows.Forms.Label()
        Me.PanelMain2.SuspendLayout()
        Me.gbox_razlika_total.SuspendLayout()
        Me.PanelGrid.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbox_zateceno_total.SuspendLayout()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_nadnevak
        '
        Me.lbl_nadnevak.AutoEllipsis = True
        Me.lbl_nadnevak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nadnevak.Location = New System.Drawing.Point(548, 53)
        Me.lbl_nadnevak.Name = "lbl_nadnevak"
        Me.lbl_nadnevak.Size = New System.Drawing.Size(467, 31)
        Me.lbl_nadnevak.TabIndex = 4
        Me.lbl_nadnevak.Text = "x 12.12. 2009 23:45"
        Me.lbl_nadnevak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(349, 53)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(198, 31)
        Me.lbl_Stat_1.TabIndex = 3
        Me.lbl_Stat_1.Text = "xVrijeme inventure:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(8, 85)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(123, 31)
        Me.lbl_Stat_3.TabIndex = 5
        Me.lbl_Stat_3.Text = "xNapomena:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_napomena.AutoEllipsis = True
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napomena.Location = New System.Drawing.Point(132, 85)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Size = New System.Drawing.Size(861, 31)
        Me.lbl_napomena.TabIndex = 6
        Me.lbl_napomena.Text = "Napomena goes here"
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(8, 1)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(985, 51)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x DETALJI INVENTURE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.gbox_razlika_total)
        Me.PanelMain2.Controls.Add(Me.PanelGrid)
        Me.PanelMain2.Controls.Add(Me.gbox_zateceno_total)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 144)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(1000, 520)
        Me.PanelMain2.TabIndex = 10
        '
        'gbox_razlika_total
        '
        Me.gbox_razlika_total.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_18)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_33)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Nabava_OSNOVICA)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_16)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_9)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Nabava_PDV)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_32)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_17)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Zaduzenje_OSNOVICA)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Nabava_UKUPNO)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_7)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_10)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Zaduzenje_PDV)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Count_POVRATNA_NAKNADA)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Stat_8)
        Me.gbox_razlika_total.Controls.Add(Me.lbl_Razlika_Zaduzenje_UKUPNO)
        Me.gbox_razlika_total.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_razlika_total.Location = New System.Drawing.Point(11, 416)
        Me.gbox_razlika_total.Name = "gbox_razlika_total"
        Me.gbox_razlika_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gbox_razlika_total.Size = New System.Drawing.Size(976, 74)
        Me.gbox_razlika_total.TabIndex = 2
        Me.gbox_razlika_total.TabStop = False
        Me.gbox_razlika_total.Text = "x Ukupne vrijednosti inventurnih razlika:"
        '
        'lbl_Stat_18
        '
        Me.lbl_Stat_18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_18.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_18.Location = New System.Drawing.Point(739, 18)
        Me.lbl_Stat_18.Name = "lbl_Stat_18"
        Me.lbl_Stat_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_18.Size = New System.Drawing.Size(71, 24)
        Me.lbl_Stat_18.TabIndex = 37
        Me.lbl_Stat_18.Text = "x Ukupno:"
        Me.lbl_Stat_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_33
        '
        Me.lbl_Stat_33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_33.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_33.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_33.Location = New System.Drawing.Point(120, 43)
        Me.lbl_Stat_33.Name = "lbl_Stat_33"
        Me.lbl_Stat_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_33.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_33.TabIndex = 36
        Me.lbl_Stat_33.Text = "x UKUPNO ZADUZENJE"
        Me.lbl_Stat_33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_Nabava_OSNOVICA
        '
        Me.lbl_Razlika_Nabava_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Nabava_OSNOVICA.AutoEllipsis = True
        Me.lbl_Razlika_Nabava_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Nabava_OSNOVICA.Location = New System.Drawing.Point(407, 18)
        Me.lbl_Razlika_Nabava_OSNOVICA.Name = "lbl_Razlika_Nabava_OSNOVICA"
        Me.lbl_Razlika_Nabava_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Nabava_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Razlika_Nabava_OSNOVICA.TabIndex = 38
        Me.lbl_Razlika_Nabava_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Razlika_Nabava_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_16
        '
        Me.lbl_Stat_16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_16.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_16.Location = New System.Drawing.Point(321, 18)
        Me.lbl_Stat_16.Name = "lbl_Stat_16"
        Me.lbl_Stat_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_16.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_16.TabIndex = 35
        Me.lbl_Stat_16.Text = "x Osnovica:"
        Me.lbl_Stat_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_9
        '
        Me.lbl_Stat_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_9.Location = New System.Drawing.Point(739, 43)
        Me.lbl_Stat_9.Name = "lbl_Stat_9"
        Me.lbl_Stat_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_9.Size = New System.Drawing.Size(71, 24)
        Me.lbl_Stat_9.TabIndex = 4
        Me.lbl_Stat_9.Text = "x Ukupno:"
        Me.lbl_Stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Razlika_Nabava_PDV
        '
        Me.lbl_Razlika_Nabava_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Nabava_PDV.AutoEllipsis = True
        Me.lbl_Razlika_Nabava_PDV.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Nabava_PDV.Location = New System.Drawing.Point(604, 18)
        Me.lbl_Razlika_Nabava_PDV.Name = "lbl_Razlika_Nabava_PDV"
        Me.lbl_Razlika_Nabava_PDV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Nabava_PDV.Size = New System.Drawing.Size(134, 24)
        Me.lbl_Razlika_Nabava_PDV.TabIndex = 39
        Me.lbl_Razlika_Nabava_PDV.Text = "4.512.234,56"
        Me.lbl_Razlika_Nabava_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_32
        '
        Me.lbl_Stat_32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_32.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_32.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_32.Location = New System.Drawing.Point(120, 18)
        Me.lbl_Stat_32.Name = "lbl_Stat_32"
        Me.lbl_Stat_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_32.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_32.TabIndex = 35
        Me.lbl_Stat_32.Text = "x UKUPNO NABAVA"
        Me.lbl_Stat_32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_17
        '
        Me.lbl_Stat_17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_17.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_17.Location = New System.Drawing.Point(552, 18)
        Me.lbl_Stat_17.Name = "lbl_Stat_17"
        Me.lbl_Stat_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_17.Size = New System.Drawing.Size(51, 24)
        Me.lbl_Stat_17.TabIndex = 36
        Me.lbl_Stat_17.Text = "x PDV:"
        Me.lbl_Stat_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Razlika_Zaduzenje_OSNOVICA
        '
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.AutoEllipsis = True
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Location = New System.Drawing.Point(407, 43)
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Name = "lbl_Razlika_Zaduzenje_OSNOVICA"
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.TabIndex = 7
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Razlika_Zaduzenje_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_Nabava_UKUPNO
        '
        Me.lbl_Razlika_Nabava_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Nabava_UKUPNO.AutoEllipsis = True
        Me.lbl_Razlika_Nabava_UKUPNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Nabava_UKUPNO.Location = New System.Drawing.Point(811, 18)
        Me.lbl_Razlika_Nabava_UKUPNO.Name = "lbl_Razlika_Nabava_UKUPNO"
        Me.lbl_Razlika_Nabava_UKUPNO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Nabava_UKUPNO.Size = New System.Drawing.Size(160, 24)
        Me.lbl_Razlika_Nabava_UKUPNO.TabIndex = 40
        Me.lbl_Razlika_Nabava_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Razlika_Nabava_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(321, 43)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_7.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_7.TabIndex = 2
        Me.lbl_Stat_7.Text = "x Osnovica:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_10
        '
        Me.lbl_Stat_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_10.Location = New System.Drawing.Point(7, 18)
        Me.lbl_Stat_10.Name = "lbl_Stat_10"
        Me.lbl_Stat_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_10.Size = New System.Drawing.Size(92, 24)
        Me.lbl_Stat_10.TabIndex = 1
        Me.lbl_Stat_10.Text = "x Uk.pov.nak.:"
        Me.lbl_Stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Razlika_Zaduzenje_PDV
        '
        Me.lbl_Razlika_Zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_Razlika_Zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Zaduzenje_PDV.Location = New System.Drawing.Point(604, 43)
        Me.lbl_Razlika_Zaduzenje_PDV.Name = "lbl_Razlika_Zaduzenje_PDV"
        Me.lbl_Razlika_Zaduzenje_PDV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Zaduzenje_PDV.Size = New System.Drawing.Size(134, 24)
        Me.lbl_Razlika_Zaduzenje_PDV.TabIndex = 8
        Me.lbl_Razlika_Zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_Razlika_Zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_POVRATNA_NAKNADA
        '
        Me.lbl_Count_POVRATNA_NAKNADA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_POVRATNA_NAKNADA.AutoEllipsis = True
        Me.lbl_Count_POVRATNA_NAKNADA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_POVRATNA_NAKNADA.Location = New System.Drawing.Point(6, 43)
        Me.lbl_Count_POVRATNA_NAKNADA.Name = "lbl_Count_POVRATNA_NAKNADA"
        Me.lbl_Count_POVRATNA_NAKNADA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Count_POVRATNA_NAKNADA.Size = New System.Drawing.Size(93, 24)
        Me.lbl_Count_POVRATNA_NAKNADA.TabIndex = 6
        Me.lbl_Count_POVRATNA_NAKNADA.Text = "512.234,56"
        Me.lbl_Count_POVRATNA_NAKNADA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_8
        '
        Me.lbl_Stat_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_8.Location = New System.Drawing.Point(552, 43)
        Me.lbl_Stat_8.Name = "lbl_Stat_8"
        Me.lbl_Stat_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_8.Size = New System.Drawing.Size(51, 24)
        Me.lbl_Stat_8.TabIndex = 3
        Me.lbl_Stat_8.Text = "x PDV:"
        Me.lbl_Stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Razlika_Zaduzenje_UKUPNO
        '
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Razlika_Zaduzenje_UKUPNO.AutoEllipsis = True
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Location = New System.Drawing.Point(811, 43)
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Name = "lbl_Razlika_Zaduzenje_UKUPNO"
        Me.lbl_Razlika_Zaduzenje_UKUPNO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Size = New System.Drawing.Size(160, 24)
        Me.lbl_Razlika_Zaduzenje_UKUPNO.TabIndex = 9
        Me.lbl_Razlika_Zaduzenje_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Razlika_Zaduzenje_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelGrid
        '
        Me.PanelGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelGrid.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelGrid.Controls.Add(Me.UltraGrid_Main)
        Me.PanelGrid.Location = New System.Drawing.Point(0, 0)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(999, 338)
        Me.PanelGrid.TabIndex = 0
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(926, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(72, 335)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance4
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance6
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(64, 64)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance7
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 204)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance8
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(64, 64)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance9
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 70)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance10
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(64, 64)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance11
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 137)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance12
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(64, 64)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance13
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance25
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance17.BackGradientStyle = CType(7, Infragistics.Win.GradientStyle)
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance17
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance18.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance18
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(920, 335)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'gbox_zateceno_total
        '
        Me.gbox_zateceno_total.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Nabava_OSNOVICA)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_19)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_31)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_30)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_15)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Zaduzenje_OSNOVICA)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_13)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_12)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Zaduzenje_PDV)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_POVRATNA_NAKNADA)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Stat_14)
        Me.gbox_zateceno_total.Controls.Add(Me.lbl_Zateceno_Zaduzenje_UKUPNO)
        Me.gbox_zateceno_total.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_zateceno_total.Location = New System.Drawing.Point(11, 342)
        Me.gbox_zateceno_total.Name = "gbox_zateceno_total"
        Me.gbox_zateceno_total.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gbox_zateceno_total.Size = New System.Drawing.Size(976, 74)
        Me.gbox_zateceno_total.TabIndex = 1
        Me.gbox_zateceno_total.TabStop = False
        Me.gbox_zateceno_total.Text = "x Ukupne zatecene vrijednosti:"
        '
        'lbl_Zateceno_Nabava_OSNOVICA
        '
        Me.lbl_Zateceno_Nabava_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Nabava_OSNOVICA.AutoEllipsis = True
        Me.lbl_Zateceno_Nabava_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Nabava_OSNOVICA.Location = New System.Drawing.Point(407, 18)
        Me.lbl_Zateceno_Nabava_OSNOVICA.Name = "lbl_Zateceno_Nabava_OSNOVICA"
        Me.lbl_Zateceno_Nabava_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Nabava_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Zateceno_Nabava_OSNOVICA.TabIndex = 32
        Me.lbl_Zateceno_Nabava_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Zateceno_Nabava_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_19
        '
        Me.lbl_Stat_19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_19.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_19.Location = New System.Drawing.Point(321, 18)
        Me.lbl_Stat_19.Name = "lbl_Stat_19"
        Me.lbl_Stat_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_19.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_19.TabIndex = 29
        Me.lbl_Stat_19.Text = "x Osnovica:"
        Me.lbl_Stat_19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_31
        '
        Me.lbl_Stat_31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_31.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_31.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_31.Location = New System.Drawing.Point(121, 43)
        Me.lbl_Stat_31.Name = "lbl_Stat_31"
        Me.lbl_Stat_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_31.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_31.TabIndex = 28
        Me.lbl_Stat_31.Text = "x UKUPNO ZADUZENJE"
        Me.lbl_Stat_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_30
        '
        Me.lbl_Stat_30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_30.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_30.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_30.Location = New System.Drawing.Point(121, 18)
        Me.lbl_Stat_30.Name = "lbl_Stat_30"
        Me.lbl_Stat_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_30.Size = New System.Drawing.Size(199, 24)
        Me.lbl_Stat_30.TabIndex = 27
        Me.lbl_Stat_30.Text = "x UKUPNO NABAVA"
        Me.lbl_Stat_30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_15
        '
        Me.lbl_Stat_15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_15.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_15.Location = New System.Drawing.Point(739, 43)
        Me.lbl_Stat_15.Name = "lbl_Stat_15"
        Me.lbl_Stat_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_15.Size = New System.Drawing.Size(71, 24)
        Me.lbl_Stat_15.TabIndex = 4
        Me.lbl_Stat_15.Text = "x Ukupno:"
        Me.lbl_Stat_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Zateceno_Zaduzenje_OSNOVICA
        '
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.AutoEllipsis = True
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Location = New System.Drawing.Point(407, 43)
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Name = "lbl_Zateceno_Zaduzenje_OSNOVICA"
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Size = New System.Drawing.Size(144, 24)
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.TabIndex = 7
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Zateceno_Zaduzenje_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_13
        '
        Me.lbl_Stat_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_13.Location = New System.Drawing.Point(321, 43)
        Me.lbl_Stat_13.Name = "lbl_Stat_13"
        Me.lbl_Stat_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_13.Size = New System.Drawing.Size(85, 24)
        Me.lbl_Stat_13.TabIndex = 2
        Me.lbl_Stat_13.Text = "x Osnovica:"
        Me.lbl_Stat_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_12
        '
        Me.lbl_Stat_12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_12.Location = New System.Drawing.Point(7, 18)
        Me.lbl_Stat_12.Name = "lbl_Stat_12"
        Me.lbl_Stat_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_12.Size = New System.Drawing.Size(92, 24)
        Me.lbl_Stat_12.TabIndex = 1
        Me.lbl_Stat_12.Text = "x Uk.pov.nak.:"
        Me.lbl_Stat_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Zateceno_Zaduzenje_PDV
        '
        Me.lbl_Zateceno_Zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_Zateceno_Zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Zaduzenje_PDV.Location = New System.Drawing.Point(604, 43)
        Me.lbl_Zateceno_Zaduzenje_PDV.Name = "lbl_Zateceno_Zaduzenje_PDV"
        Me.lbl_Zateceno_Zaduzenje_PDV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Zaduzenje_PDV.Size = New System.Drawing.Size(134, 24)
        Me.lbl_Zateceno_Zaduzenje_PDV.TabIndex = 8
        Me.lbl_Zateceno_Zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_Zateceno_Zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Zateceno_POVRATNA_NAKNADA
        '
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.AutoEllipsis = True
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Location = New System.Drawing.Point(6, 43)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Name = "lbl_Zateceno_POVRATNA_NAKNADA"
        Me.lbl_Zateceno_POVRATNA_NAKNADA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Size = New System.Drawing.Size(93, 24)
        Me.lbl_Zateceno_POVRATNA_NAKNADA.TabIndex = 6
        Me.lbl_Zateceno_POVRATNA_NAKNADA.Text = "512.234,56"
        Me.lbl_Zateceno_POVRATNA_NAKNADA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_14
        '
        Me.lbl_Stat_14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_14.Location = New System.Drawing.Point(552, 43)
        Me.lbl_Stat_14.Name = "lbl_Stat_14"
        Me.lbl_Stat_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_14.Size = New System.Drawing.Size(51, 24)
        Me.lbl_Stat_14.TabIndex = 3
        Me.lbl_Stat_14.Text = "x PDV:"
        Me.lbl_Stat_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Zateceno_Zaduzenje_UKUPNO
        '
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.AutoEllipsis = True
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Location = New System.Drawing.Point(811, 43)
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Name = "lbl_Zateceno_Zaduzenje_UKUPNO"
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Size = New System.Drawing.Size(160, 24)
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.TabIndex = 9
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Zateceno_Zaduzenje_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_UpisStavke
        '
        Me.UltraButton_UpisStavke.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisStavke.Appearance = Appearance3
        Me.UltraButton_UpisStavke.Location = New System.Drawing.Point(357, 3)
        Me.UltraButton_UpisStavke.Name = "UltraButton_UpisStavke"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisStavke.PressedAppearance = Appearance29
        Me.UltraButton_UpisStavke.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_UpisStavke.TabIndex = 2
        Me.UltraButton_UpisStavke.Text = "xUnos stavki"
        Me.UltraButton_UpisStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_BrisanjeStavke
        '
        Me.UltraButton_BrisanjeStavke.AcceptsFocus = False
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BrisanjeStavke.Appearance = Appearance30
        Me.UltraButton_BrisanjeStavke.Location = New System.Drawing.Point(537, 3)
        Me.UltraButton_BrisanjeStavke.Name = "UltraButton_BrisanjeStavke"
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BrisanjeStavke.PressedAppearance = Appearance31
        Me.UltraButton_BrisanjeStavke.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_BrisanjeStavke.TabIndex = 4
        Me.UltraButton_BrisanjeStavke.Text = "xBrisi stavku"
        Me.UltraButton_BrisanjeStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_IzmjenaStavke
        '
        Me.UltraButton_IzmjenaStavke.AcceptsFocus = False
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaStavke.Appearance = Appearance32
        Me.UltraButton_IzmjenaStavke.Location = New System.Drawing.Point(448, 3)
        Me.UltraButton_IzmjenaStavke.Name = "UltraButton_IzmjenaStavke"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaStavke.PressedAppearance = Appearance33
        Me.UltraButton_IzmjenaStavke.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_IzmjenaStavke.TabIndex = 3
        Me.UltraButton_IzmjenaStavke.Text = "xIzmjena stavke"
        Me.UltraButton_IzmjenaStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Me.UltraButton_Tisak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.Appearance = Appearance14
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(812, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.PressedAppearance = Appearance35
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Tisak.TabIndex = 7
        Me.UltraButton_Tisak.Text = "xTisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance32.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance19
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(895, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance20
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(83, 72)
        Me.UltraButton_Cancel.TabIndex = 8
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_opt_2
        '
        Me.lbl_F_opt_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_2.Location = New System.Drawing.Point(0, 693)
        Me.lbl_F_opt_2.Name = "lbl_F_opt_2"
        Me.lbl_F_opt_2.Size = New System.Drawing.Size(1000, 26)
        Me.lbl_F_opt_2.TabIndex = 8
        Me.lbl_F_opt_2.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lbl_F_opt_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_opt_1
        '
        Me.lbl_F_opt_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_1.Location = New System.Drawing.Point(0, 667)
        Me.lbl_F_opt_1.Name = "lbl_F_opt_1"
        Me.lbl_F_opt_1.Size = New System.Drawing.Size(1000, 26)
        Me.lbl_F_opt_1.TabIndex = 9
        Me.lbl_F_opt_1.Text = "xxx F2 - Redoslijed    f3 - Notmativ    F5 - upis artikla    F6 - izmjena po" & _
            "dataka"
        Me.lbl_F_opt_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_sortBy
        '
        Me.lbl_sortBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_sortBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sortBy.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_sortBy.Location = New System.Drawing.Point(8, 117)
        Me.lbl_sortBy.Name = "lbl_sortBy"
        Me.lbl_sortBy.Size = New System.Drawing.Size(984, 24)
        Me.lbl_sortBy.TabIndex = 7
        Me.lbl_sortBy.Text = "xRedoslijed:"
        Me.lbl_sortBy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Me.UltraButton_Redoslijed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance5
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(718, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance26
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(92, 72)
        Me.UltraButton_Redoslijed.TabIndex = 6
        Me.UltraButton_Redoslijed.Text = "xRedoslijed"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_GrupniUpisStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Prikaz)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_PonistiInventuru)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_KnjizenjeInventure)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_DefinicijaZaglavlja)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_UpisStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_BrisanjeStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_IzmjenaStavke)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 11
        '
        'UltraButton_GrupniUpisStavke
        '
        Me.UltraButton_GrupniUpisStavke.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_GrupniUpisStavke.Appearance = Appearance1
        Me.UltraButton_GrupniUpisStavke.Location = New System.Drawing.Point(266, 3)
        Me.UltraButton_GrupniUpisStavke.Name = "UltraButton_GrupniUpisStavke"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_GrupniUpisStavke.PressedAppearance = Appearance2
        Me.UltraButton_GrupniUpisStavke.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_GrupniUpisStavke.TabIndex = 12
        Me.UltraButton_GrupniUpisStavke.Text = "x Grupni Unos stavki"
        Me.UltraButton_GrupniUpisStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Prikaz
        '
        Me.UltraButton_Prikaz.AcceptsFocus = False
        Me.UltraButton_Prikaz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.Appearance = Appearance21
        Me.UltraButton_Prikaz.Location = New System.Drawing.Point(4, 3)
        Me.UltraButton_Prikaz.Name = "UltraButton_Prikaz"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.PressedAppearance = Appearance22
        Me.UltraButton_Prikaz.Size = New System.Drawing.Size(81, 72)
        Me.UltraButton_Prikaz.TabIndex = 9
        Me.UltraButton_Prikaz.Text = "xPrikaz"
        Me.UltraButton_Prikaz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_PonistiInventuru
        '
        Me.UltraButton_PonistiInventuru.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PonistiInventuru.Appearance = Appearance23
        Me.UltraButton_PonistiInventuru.Location = New System.Drawing.Point(87, 3)
        Me.UltraButton_PonistiInventuru.Name = "UltraButton_PonistiInventuru"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PonistiInventuru.PressedAppearance = Appearance24
        Me.UltraButton_PonistiInventuru.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_PonistiInventuru.TabIndex = 0
        Me.UltraButton_PonistiInventuru.Text = "xPonisti Inventuru"
        Me.UltraButton_PonistiInventuru.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_KnjizenjeInventure
        '
        Me.UltraButton_KnjizenjeInventure.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KnjizenjeInventure.Appearance = Appearance27
        Me.UltraButton_KnjizenjeInventure.Location = New System.Drawing.Point(176, 3)
        Me.UltraButton_KnjizenjeInventure.Name = "UltraButton_KnjizenjeInventure"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KnjizenjeInventure.PressedAppearance = Appearance28
        Me.UltraButton_KnjizenjeInventure.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_KnjizenjeInventure.TabIndex = 1
        Me.UltraButton_KnjizenjeInventure.Text = "xKnjizenje Inventure"
        Me.UltraButton_KnjizenjeInventure.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_DefinicijaZaglavlja
        '
        Me.UltraButton_DefinicijaZaglavlja.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DefinicijaZaglavlja.Appearance = Appearance15
        Me.UltraButton_DefinicijaZaglavlja.Location = New System.Drawing.Point(627, 3)
        Me.UltraButton_DefinicijaZaglavlja.Name = "UltraButton_DefinicijaZaglavlja"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DefinicijaZaglavlja.PressedAppearance = Appearance34
        Me.UltraButton_DefinicijaZaglavlja.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_DefinicijaZaglavlja.TabIndex = 5
        Me.UltraButton_DefinicijaZaglavlja.Text = "xDefinicija zaglavlja"
        Me.UltraButton_DefinicijaZaglavlja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_broj
        '
        Me.lbl_broj.AutoEllipsis = True
        Me.lbl_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_broj.Location = New System.Drawing.Point(170, 53)
        Me.lbl_broj.Name = "lbl_broj"
        Me.lbl_broj.Size = New System.Drawing.Size(178, 31)
        Me.lbl_broj.TabIndex = 2
        Me.lbl_broj.Text = "x 1234567890"
        Me.lbl_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(8, 53)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(161, 31)
        Me.lbl_Stat_2.TabIndex = 1
        Me.lbl_Stat_2.Text = "xBroj inventure:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Skladiste_INVENTURA_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_broj)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lbl_sortBy)
        Me.Controls.Add(Me.lbl_nadnevak)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_napomena)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_F_opt_2)
        Me.Controls.Add(Me.lbl_F_opt_1)
        Me.Controls.Add(Me.PanelMain2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_INVENTURA_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_INVENTURA_Item"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelMain2.ResumeLayout(False)
        Me.gbox_razlika_total.ResumeLayout(False)
        Me.PanelGrid.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbox_zateceno_total.ResumeLayout(False)
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
