Partial Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_IZDATNICA_Item))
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
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PanelLine = New System.Windows.Forms.Panel()
        Me.lbl_F_opt_2 = New System.Windows.Forms.Label()
        Me.lbl_mjesto_otpreme_id = New System.Windows.Forms.Label()
        Me.lbl_F_opt_1 = New System.Windows.Forms.Label()
        Me.lbl_datum = New System.Windows.Forms.Label()
        Me.lbl_Stat_3 = New System.Windows.Forms.Label()
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_broj = New System.Windows.Forms.Label()
        Me.lbl_Stat_2 = New System.Windows.Forms.Label()
        Me.lbl_mjesto_otpreme = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lbl_Stat_4 = New System.Windows.Forms.Label()
        Me.lbl_opis = New System.Windows.Forms.Label()
        Me.lbl_Stat_5 = New System.Windows.Forms.Label()
        Me.lbl_napomena = New System.Windows.Forms.Label()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelMain2 = New System.Windows.Forms.Panel()
        Me.lbl_Stat_15 = New System.Windows.Forms.Label()
        Me.lbl_Stat_14 = New System.Windows.Forms.Label()
        Me.lbl_Count_Nabava_UKUPNO = New System.Windows.Forms.Label()
        Me.lbl_Stat_13 = New System.Windows.Forms.Label()
        Me.lbl_Stat_12 = New System.Windows.Forms.Label()
        Me.lbl_Count_Nabava_PDV = New System.Windows.Forms.Label()
        Me.lbl_Stat_11 = New System.Windows.Forms.Label()
        Me.lbl_Count_Nabava_OSNOVICA = New System.Windows.Forms.Label()
        Me.lbl_Stat_10 = New System.Windows.Forms.Label()
        Me.lbl_Count_pov_naknada = New System.Windows.Forms.Label()
        Me.lbl_Count_Zaduzenje_UKUPNO = New System.Windows.Forms.Label()
        Me.lbl_Stat_9 = New System.Windows.Forms.Label()
        Me.lbl_Stat_8 = New System.Windows.Forms.Label()
        Me.lbl_Count_Zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lbl_Stat_7 = New System.Windows.Forms.Label()
        Me.lbl_Count_Zaduzenje_OSNOVICA = New System.Windows.Forms.Label()
        Me.Panel_GridMain = New System.Windows.Forms.Panel()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_UpisStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_IzmjenaZaglavlja = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_IzmjenaStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_PonistiIzdatnicu = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_KnjizenjeIzdatnice = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_BrisanjeStavke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_DetaljiStavke = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_UpisKaloOtpisa = New Infragistics.Win.Misc.UltraButton()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.PanelMain2.SuspendLayout()
        Me.Panel_GridMain.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelLine
        '
        Me.PanelLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelLine.BackColor = System.Drawing.Color.DarkKhaki
        Me.PanelLine.Location = New System.Drawing.Point(11, 53)
        Me.PanelLine.Name = "PanelLine"
        Me.PanelLine.Size = New System.Drawing.Size(977, 2)
        Me.PanelLine.TabIndex = 1
        '
        'lbl_F_opt_2
        '
        Me.lbl_F_opt_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_2.Location = New System.Drawing.Point(0, 694)
        Me.lbl_F_opt_2.Name = "lbl_F_opt_2"
        Me.lbl_F_opt_2.Size = New System.Drawing.Size(1002, 26)
        Me.lbl_F_opt_2.TabIndex = 14
        Me.lbl_F_opt_2.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lbl_F_opt_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mjesto_otpreme_id
        '
        Me.lbl_mjesto_otpreme_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_mjesto_otpreme_id.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_mjesto_otpreme_id.ForeColor = System.Drawing.Color.White
        Me.lbl_mjesto_otpreme_id.Location = New System.Drawing.Point(953, 58)
        Me.lbl_mjesto_otpreme_id.Name = "lbl_mjesto_otpreme_id"
        Me.lbl_mjesto_otpreme_id.Size = New System.Drawing.Size(38, 31)
        Me.lbl_mjesto_otpreme_id.TabIndex = 8
        Me.lbl_mjesto_otpreme_id.Text = "1234"
        Me.lbl_mjesto_otpreme_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_mjesto_otpreme_id.Visible = False
        '
        'lbl_F_opt_1
        '
        Me.lbl_F_opt_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_1.Location = New System.Drawing.Point(0, 668)
        Me.lbl_F_opt_1.Name = "lbl_F_opt_1"
        Me.lbl_F_opt_1.Size = New System.Drawing.Size(1002, 26)
        Me.lbl_F_opt_1.TabIndex = 15
        Me.lbl_F_opt_1.Text = "xxx F2 - Redoslijed    f3 - Notmativ    F5 - upis artikla    F6 - izmjena" & _
            " podataka"
        Me.lbl_F_opt_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_datum
        '
        Me.lbl_datum.AutoEllipsis = True
        Me.lbl_datum.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datum.Location = New System.Drawing.Point(397, 63)
        Me.lbl_datum.Name = "lbl_datum"
        Me.lbl_datum.Size = New System.Drawing.Size(215, 31)
        Me.lbl_datum.TabIndex = 5
        Me.lbl_datum.Text = "x 12.12. 2009 23:59"
        Me.lbl_datum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(234, 63)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(162, 31)
        Me.lbl_Stat_3.TabIndex = 4
        Me.lbl_Stat_3.Text = "xDatum izdatnice:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(12, 63)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(138, 31)
        Me.lbl_Stat_1.TabIndex = 2
        Me.lbl_Stat_1.Text = "xBroj izdatnice:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_broj
        '
        Me.lbl_broj.AutoEllipsis = True
        Me.lbl_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_broj.Location = New System.Drawing.Point(151, 63)
        Me.lbl_broj.Name = "lbl_broj"
        Me.lbl_broj.Size = New System.Drawing.Size(82, 31)
        Me.lbl_broj.TabIndex = 3
        Me.lbl_broj.Text = "x1234"
        Me.lbl_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(613, 63)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(169, 31)
        Me.lbl_Stat_2.TabIndex = 6
        Me.lbl_Stat_2.Text = "xUdaljena lokacija:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mjesto_otpreme
        '
        Me.lbl_mjesto_otpreme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_mjesto_otpreme.AutoEllipsis = True
        Me.lbl_mjesto_otpreme.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_mjesto_otpreme.Location = New System.Drawing.Point(783, 63)
        Me.lbl_mjesto_otpreme.Name = "lbl_mjesto_otpreme"
        Me.lbl_mjesto_otpreme.Size = New System.Drawing.Size(212, 31)
        Me.lbl_mjesto_otpreme.TabIndex = 7
        Me.lbl_mjesto_otpreme.Text = "Sample text"
        Me.lbl_mjesto_otpreme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(12, 1)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(976, 51)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x UNOS NOVE IZDATNICE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance4
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance5.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance5
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(922, 412)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(12, 95)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(144, 31)
        Me.lbl_Stat_4.TabIndex = 9
        Me.lbl_Stat_4.Text = "xOpis izdatnice:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_opis
        '
        Me.lbl_opis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_opis.AutoEllipsis = True
        Me.lbl_opis.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_opis.Location = New System.Drawing.Point(157, 95)
        Me.lbl_opis.Name = "lbl_opis"
        Me.lbl_opis.Size = New System.Drawing.Size(838, 31)
        Me.lbl_opis.TabIndex = 10
        Me.lbl_opis.Text = "623456789052345678901234567890"
        Me.lbl_opis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(12, 127)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(119, 31)
        Me.lbl_Stat_5.TabIndex = 11
        Me.lbl_Stat_5.Text = "xNapomena:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_napomena.AutoEllipsis = True
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napomena.Location = New System.Drawing.Point(132, 127)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Size = New System.Drawing.Size(863, 31)
        Me.lbl_napomena.TabIndex = 12
        Me.lbl_napomena.Text = "623456789052345678901234567890"
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.PanelMain2)
        Me.PanelMain.Location = New System.Drawing.Point(0, 164)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1000, 501)
        Me.PanelMain.TabIndex = 13
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_15)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_14)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Nabava_UKUPNO)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_13)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_12)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Nabava_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_11)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Nabava_OSNOVICA)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_10)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_pov_naknada)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Zaduzenje_UKUPNO)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_9)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_8)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Zaduzenje_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_7)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Zaduzenje_OSNOVICA)
        Me.PanelMain2.Controls.Add(Me.Panel_GridMain)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(1000, 470)
        Me.PanelMain2.TabIndex = 0
        '
        'lbl_Stat_15
        '
        Me.lbl_Stat_15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_15.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_15.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_15.Location = New System.Drawing.Point(134, 443)
        Me.lbl_Stat_15.Name = "lbl_Stat_15"
        Me.lbl_Stat_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_15.Size = New System.Drawing.Size(202, 24)
        Me.lbl_Stat_15.TabIndex = 24
        Me.lbl_Stat_15.Text = "x UKUPNO ZADUZENJE"
        Me.lbl_Stat_15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_14
        '
        Me.lbl_Stat_14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_14.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Stat_14.Location = New System.Drawing.Point(134, 418)
        Me.lbl_Stat_14.Name = "lbl_Stat_14"
        Me.lbl_Stat_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_14.Size = New System.Drawing.Size(202, 24)
        Me.lbl_Stat_14.TabIndex = 23
        Me.lbl_Stat_14.Text = "x UKUPNO NABAVA"
        Me.lbl_Stat_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_Nabava_UKUPNO
        '
        Me.lbl_Count_Nabava_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Nabava_UKUPNO.AutoEllipsis = True
        Me.lbl_Count_Nabava_UKUPNO.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Nabava_UKUPNO.Location = New System.Drawing.Point(824, 418)
        Me.lbl_Count_Nabava_UKUPNO.Name = "lbl_Count_Nabava_UKUPNO"
        Me.lbl_Count_Nabava_UKUPNO.Size = New System.Drawing.Size(150, 24)
        Me.lbl_Count_Nabava_UKUPNO.TabIndex = 22
        Me.lbl_Count_Nabava_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Count_Nabava_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_13
        '
        Me.lbl_Stat_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_13.Location = New System.Drawing.Point(742, 418)
        Me.lbl_Stat_13.Name = "lbl_Stat_13"
        Me.lbl_Stat_13.Size = New System.Drawing.Size(81, 24)
        Me.lbl_Stat_13.TabIndex = 21
        Me.lbl_Stat_13.Text = "x Ukupno:"
        Me.lbl_Stat_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_12
        '
        Me.lbl_Stat_12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_12.Location = New System.Drawing.Point(563, 418)
        Me.lbl_Stat_12.Name = "lbl_Stat_12"
        Me.lbl_Stat_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_12.Size = New System.Drawing.Size(47, 24)
        Me.lbl_Stat_12.TabIndex = 19
        Me.lbl_Stat_12.Text = "x PDV:"
        Me.lbl_Stat_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Nabava_PDV
        '
        Me.lbl_Count_Nabava_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Nabava_PDV.AutoEllipsis = True
        Me.lbl_Count_Nabava_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Nabava_PDV.Location = New System.Drawing.Point(611, 418)
        Me.lbl_Count_Nabava_PDV.Name = "lbl_Count_Nabava_PDV"
        Me.lbl_Count_Nabava_PDV.Size = New System.Drawing.Size(130, 24)
        Me.lbl_Count_Nabava_PDV.TabIndex = 20
        Me.lbl_Count_Nabava_PDV.Text = "4.512.234,56"
        Me.lbl_Count_Nabava_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_11
        '
        Me.lbl_Stat_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_11.Location = New System.Drawing.Point(337, 418)
        Me.lbl_Stat_11.Name = "lbl_Stat_11"
        Me.lbl_Stat_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_11.Size = New System.Drawing.Size(84, 24)
        Me.lbl_Stat_11.TabIndex = 17
        Me.lbl_Stat_11.Text = "x Osnovica:"
        Me.lbl_Stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Nabava_OSNOVICA
        '
        Me.lbl_Count_Nabava_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Nabava_OSNOVICA.AutoEllipsis = True
        Me.lbl_Count_Nabava_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Nabava_OSNOVICA.Location = New System.Drawing.Point(422, 418)
        Me.lbl_Count_Nabava_OSNOVICA.Name = "lbl_Count_Nabava_OSNOVICA"
        Me.lbl_Count_Nabava_OSNOVICA.Size = New System.Drawing.Size(140, 24)
        Me.lbl_Count_Nabava_OSNOVICA.TabIndex = 18
        Me.lbl_Count_Nabava_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Count_Nabava_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_10
        '
        Me.lbl_Stat_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_10.Location = New System.Drawing.Point(6, 418)
        Me.lbl_Stat_10.Name = "lbl_Stat_10"
        Me.lbl_Stat_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_10.Size = New System.Drawing.Size(122, 24)
        Me.lbl_Stat_10.TabIndex = 15
        Me.lbl_Stat_10.Text = "x Uk.pov.nak.:"
        Me.lbl_Stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_pov_naknada
        '
        Me.lbl_Count_pov_naknada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_pov_naknada.AutoEllipsis = True
        Me.lbl_Count_pov_naknada.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_pov_naknada.Location = New System.Drawing.Point(6, 443)
        Me.lbl_Count_pov_naknada.Name = "lbl_Count_pov_naknada"
        Me.lbl_Count_pov_naknada.Size = New System.Drawing.Size(122, 24)
        Me.lbl_Count_pov_naknada.TabIndex = 16
        Me.lbl_Count_pov_naknada.Text = "2.234,56"
        Me.lbl_Count_pov_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_Zaduzenje_UKUPNO
        '
        Me.lbl_Count_Zaduzenje_UKUPNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Zaduzenje_UKUPNO.AutoEllipsis = True
        Me.lbl_Count_Zaduzenje_UKUPNO.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Zaduzenje_UKUPNO.Location = New System.Drawing.Point(824, 443)
        Me.lbl_Count_Zaduzenje_UKUPNO.Name = "lbl_Count_Zaduzenje_UKUPNO"
        Me.lbl_Count_Zaduzenje_UKUPNO.Size = New System.Drawing.Size(150, 24)
        Me.lbl_Count_Zaduzenje_UKUPNO.TabIndex = 12
        Me.lbl_Count_Zaduzenje_UKUPNO.Text = "34.542.234,56"
        Me.lbl_Count_Zaduzenje_UKUPNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_9
        '
        Me.lbl_Stat_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_9.Location = New System.Drawing.Point(742, 443)
        Me.lbl_Stat_9.Name = "lbl_Stat_9"
        Me.lbl_Stat_9.Size = New System.Drawing.Size(81, 24)
        Me.lbl_Stat_9.TabIndex = 11
        Me.lbl_Stat_9.Text = "x Ukupno:"
        Me.lbl_Stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_8
        '
        Me.lbl_Stat_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_8.Location = New System.Drawing.Point(563, 443)
        Me.lbl_Stat_8.Name = "lbl_Stat_8"
        Me.lbl_Stat_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_8.Size = New System.Drawing.Size(47, 24)
        Me.lbl_Stat_8.TabIndex = 9
        Me.lbl_Stat_8.Text = "x PDV:"
        Me.lbl_Stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Zaduzenje_PDV
        '
        Me.lbl_Count_Zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_Count_Zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Zaduzenje_PDV.Location = New System.Drawing.Point(611, 443)
        Me.lbl_Count_Zaduzenje_PDV.Name = "lbl_Count_Zaduzenje_PDV"
        Me.lbl_Count_Zaduzenje_PDV.Size = New System.Drawing.Size(130, 24)
        Me.lbl_Count_Zaduzenje_PDV.TabIndex = 10
        Me.lbl_Count_Zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_Count_Zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(337, 443)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Stat_7.Size = New System.Drawing.Size(84, 24)
        Me.lbl_Stat_7.TabIndex = 7
        Me.lbl_Stat_7.Text = "x Osnovica:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Zaduzenje_OSNOVICA
        '
        Me.lbl_Count_Zaduzenje_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Zaduzenje_OSNOVICA.AutoEllipsis = True
        Me.lbl_Count_Zaduzenje_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Zaduzenje_OSNOVICA.Location = New System.Drawing.Point(422, 443)
        Me.lbl_Count_Zaduzenje_OSNOVICA.Name = "lbl_Count_Zaduzenje_OSNOVICA"
        Me.lbl_Count_Zaduzenje_OSNOVICA.Size = New System.Drawing.Size(140, 24)
        Me.lbl_Count_Zaduzenje_OSNOVICA.TabIndex = 8
        Me.lbl_Count_Zaduzenje_OSNOVICA.Text = "35.512.234,56"
        Me.lbl_Count_Zaduzenje_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_GridMain
        '
        Me.Panel_GridMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_GridMain.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.Panel_GridMain.Controls.Add(Me.UltraGrid_Main)
        Me.Panel_GridMain.Location = New System.Drawing.Point(0, 0)
        Me.Panel_GridMain.Name = "Panel_GridMain"
        Me.Panel_GridMain.Size = New System.Drawing.Size(1000, 415)
        Me.Panel_GridMain.TabIndex = 6
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(927, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(72, 412)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.Gray
        Appearance6.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance6
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 0)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance7
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(64, 86)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Gray
        Appearance8.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance8
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 90)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance9
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(64, 86)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Gray
        Appearance10.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance10
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 270)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance11
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(64, 86)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Gray
        Appearance12.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance12
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 180)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance13
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(64, 86)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_UpisStavke
        '
        Me.UltraButton_UpisStavke.AcceptsFocus = False
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisStavke.Appearance = Appearance14
        Me.UltraButton_UpisStavke.Location = New System.Drawing.Point(543, 3)
        Me.UltraButton_UpisStavke.Name = "UltraButton_UpisStavke"
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisStavke.PressedAppearance = Appearance15
        Me.UltraButton_UpisStavke.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_UpisStavke.TabIndex = 4
        Me.UltraButton_UpisStavke.Text = "xUpis stavke"
        Me.UltraButton_UpisStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_IzmjenaZaglavlja
        '
        Me.UltraButton_IzmjenaZaglavlja.AcceptsFocus = False
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaZaglavlja.Appearance = Appearance16
        Me.UltraButton_IzmjenaZaglavlja.Location = New System.Drawing.Point(721, 3)
        Me.UltraButton_IzmjenaZaglavlja.Name = "UltraButton_IzmjenaZaglavlja"
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaZaglavlja.PressedAppearance = Appearance17
        Me.UltraButton_IzmjenaZaglavlja.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_IzmjenaZaglavlja.TabIndex = 6
        Me.UltraButton_IzmjenaZaglavlja.Text = "xIzmjena zaglavlja"
        Me.UltraButton_IzmjenaZaglavlja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_IzmjenaStavke
        '
        Me.UltraButton_IzmjenaStavke.AcceptsFocus = False
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaStavke.Appearance = Appearance18
        Me.UltraButton_IzmjenaStavke.Location = New System.Drawing.Point(349, 3)
        Me.UltraButton_IzmjenaStavke.Name = "UltraButton_IzmjenaStavke"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaStavke.PressedAppearance = Appearance19
        Me.UltraButton_IzmjenaStavke.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_IzmjenaStavke.TabIndex = 3
        Me.UltraButton_IzmjenaStavke.Text = "xIzmjena stavke"
        Me.UltraButton_IzmjenaStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Me.UltraButton_Tisak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.Appearance = Appearance20
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(798, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.PressedAppearance = Appearance21
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(79, 72)
        Me.UltraButton_Tisak.TabIndex = 7
        Me.UltraButton_Tisak.Text = "xTisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_PonistiIzdatnicu
        '
        Me.UltraButton_PonistiIzdatnicu.AcceptsFocus = False
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PonistiIzdatnicu.Appearance = Appearance22
        Me.UltraButton_PonistiIzdatnicu.Location = New System.Drawing.Point(101, 3)
        Me.UltraButton_PonistiIzdatnicu.Name = "UltraButton_PonistiIzdatnicu"
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PonistiIzdatnicu.PressedAppearance = Appearance23
        Me.UltraButton_PonistiIzdatnicu.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_PonistiIzdatnicu.TabIndex = 0
        Me.UltraButton_PonistiIzdatnicu.Text = "xPonisti izdatnicu"
        Me.UltraButton_PonistiIzdatnicu.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_KnjizenjeIzdatnice
        '
        Me.UltraButton_KnjizenjeIzdatnice.AcceptsFocus = False
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KnjizenjeIzdatnice.Appearance = Appearance24
        Me.UltraButton_KnjizenjeIzdatnice.Location = New System.Drawing.Point(182, 3)
        Me.UltraButton_KnjizenjeIzdatnice.Name = "UltraButton_KnjizenjeIzdatnice"
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KnjizenjeIzdatnice.PressedAppearance = Appearance25
        Me.UltraButton_KnjizenjeIzdatnice.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_KnjizenjeIzdatnice.TabIndex = 1
        Me.UltraButton_KnjizenjeIzdatnice.Text = "xKnjizenje Izdatnice"
        Me.UltraButton_KnjizenjeIzdatnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_BrisanjeStavke
        '
        Me.UltraButton_BrisanjeStavke.AcceptsFocus = False
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BrisanjeStavke.Appearance = Appearance26
        Me.UltraButton_BrisanjeStavke.Location = New System.Drawing.Point(267, 3)
        Me.UltraButton_BrisanjeStavke.Name = "UltraButton_BrisanjeStavke"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BrisanjeStavke.PressedAppearance = Appearance27
        Me.UltraButton_BrisanjeStavke.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_BrisanjeStavke.TabIndex = 2
        Me.UltraButton_BrisanjeStavke.Text = "xBrisi stavku"
        Me.UltraButton_BrisanjeStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_DetaljiStavke
        '
        Me.UltraButton_DetaljiStavke.AcceptsFocus = False
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DetaljiStavke.Appearance = Appearance28
        Me.UltraButton_DetaljiStavke.Location = New System.Drawing.Point(631, 3)
        Me.UltraButton_DetaljiStavke.Name = "UltraButton_DetaljiStavke"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DetaljiStavke.PressedAppearance = Appearance29
        Me.UltraButton_DetaljiStavke.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_DetaljiStavke.TabIndex = 5
        Me.UltraButton_DetaljiStavke.Text = "xDetalji stavke"
        Me.UltraButton_DetaljiStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_UpisKaloOtpisa)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_PonistiIzdatnicu)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_IzmjenaZaglavlja)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_DetaljiStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_KnjizenjeIzdatnice)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_UpisStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_BrisanjeStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_IzmjenaStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 16
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance30
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(8, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance31
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(87, 72)
        Me.UltraButton_Redoslijed.TabIndex = 89
        Me.UltraButton_Redoslijed.Text = "xRedoslijed"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance32
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(882, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance33
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(97, 72)
        Me.UltraButton_Cancel.TabIndex = 6
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_UpisKaloOtpisa
        '
        Me.UltraButton_UpisKaloOtpisa.AcceptsFocus = False
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisKaloOtpisa.Appearance = Appearance34
        Me.UltraButton_UpisKaloOtpisa.Location = New System.Drawing.Point(461, 3)
        Me.UltraButton_UpisKaloOtpisa.Name = "UltraButton_UpisKaloOtpisa"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisKaloOtpisa.PressedAppearance = Appearance35
        Me.UltraButton_UpisKaloOtpisa.Size = New System.Drawing.Size(76, 72)
        Me.UltraButton_UpisKaloOtpisa.TabIndex = 90
        Me.UltraButton_UpisKaloOtpisa.Text = "xUpis kalo otpisa"
        Me.UltraButton_UpisKaloOtpisa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Skladiste_IZDATNICA_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.lbl_opis)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Controls.Add(Me.lbl_napomena)
        Me.Controls.Add(Me.PanelLine)
        Me.Controls.Add(Me.lbl_mjesto_otpreme_id)
        Me.Controls.Add(Me.lbl_datum)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_broj)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.lbl_mjesto_otpreme)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lbl_F_opt_2)
        Me.Controls.Add(Me.lbl_F_opt_1)
        Me.Controls.Add(Me.PanelMain)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_IZDATNICA_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_IZDATNICA_Item"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain2.ResumeLayout(False)
        Me.Panel_GridMain.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
