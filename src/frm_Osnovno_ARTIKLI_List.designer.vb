Partial Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Osnovno_ARTIKLI_List))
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
        Me.lbl_sortBy = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.PanelMain2 = New System.Windows.Forms.Panel()
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel()
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.UltraButton_PregledPodataka = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Brisi = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Izmjena = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Upis = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_Filter = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_SearchBarCode = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Prikaz = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_kategorija = New System.Windows.Forms.Label()
        Me.lbl_stat28 = New System.Windows.Forms.Label()
        Me.lbl_stat26 = New System.Windows.Forms.Label()
        Me.lbl_povratna_naknada = New System.Windows.Forms.Label()
        Me.lbl_stat23 = New System.Windows.Forms.Label()
        Me.lbl_price_3_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat22 = New System.Windows.Forms.Label()
        Me.lbl_price_2_mpc = New System.Windows.Forms.Label()
        Me.lbl_stat21 = New System.Windows.Forms.Label()
        Me.lbl_price_mpc = New System.Windows.Forms.Label()
        Me.lbl_size_index = New System.Windows.Forms.Label()
        Me.lbl_stat19 = New System.Windows.Forms.Label()
        Me.lbl_color_index = New System.Windows.Forms.Label()
        Me.lbl_stat18 = New System.Windows.Forms.Label()
        Me.lbl_barcode = New System.Windows.Forms.Label()
        Me.lbl_artikal_aktivan = New System.Windows.Forms.Label()
        Me.lbl_stat14 = New System.Windows.Forms.Label()
        Me.lbl_stat15 = New System.Windows.Forms.Label()
        Me.lbl_stat16 = New System.Windows.Forms.Label()
        Me.lbl_stat10 = New System.Windows.Forms.Label()
        Me.lbl_stat7 = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.lbl_PDV = New System.Windows.Forms.Label()
        Me.lbl_articleGroup = New System.Windows.Forms.Label()
        Me.lbl_price_vpc = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_jmj = New System.Windows.Forms.Label()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.lbl_sifra = New System.Windows.Forms.Label()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.lbl_opis = New System.Windows.Forms.Label()
        Me.picbox_barcode_empty = New System.Windows.Forms.PictureBox()
        Me.Barcode_Artikal = New TechnoRiver.BarcodeDeveloper.BarcodeControl()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.lbl_search_static = New System.Windows.Forms.Label()
        Me.Panel_Pretraga = New System.Windows.Forms.Panel()
        Me.lbl_search = New System.Windows.Forms.Label()
        Me.lbl_filter = New System.Windows.Forms.Label()
        Me.GroupBox_DetaljiArtikla = New System.Windows.Forms.GroupBox()
        Me.lbl_stat29 = New System.Windows.Forms.Label()
        Me.lbl_min_kol = New System.Windows.Forms.Label()
        Me.panel_uppertext = New System.Windows.Forms.Panel()
        Me.PanelMain2.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        CType(Me.picbox_barcode_empty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Pretraga.SuspendLayout()
        Me.GroupBox_DetaljiArtikla.SuspendLayout()
        Me.panel_uppertext.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_sortBy
        '
        Me.lbl_sortBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sortBy.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_sortBy.Location = New System.Drawing.Point(72, 0)
        Me.lbl_sortBy.Name = "lbl_sortBy"
        Me.lbl_sortBy.Size = New System.Drawing.Size(400, 16)
        Me.lbl_sortBy.TabIndex = 0
        Me.lbl_sortBy.Text = "x Redoslijed: po datumu"
        Me.lbl_sortBy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(4, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(989, 48)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x MAIN LABEL"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.UltraGrid_Main)
        Me.PanelMain2.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 206)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(1000, 426)
        Me.PanelMain2.TabIndex = 4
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
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance3
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance4.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance4
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(899, 423)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_Keyboard)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(905, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(94, 423)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance5
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance6
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 80)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance7
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(1, 346)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance8
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(84, 80)
        Me.UltraButton_Keyboard.TabIndex = 4
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance9
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 89)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance10
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 80)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance11
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 260)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance12
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 80)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Gray
        Appearance13.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance13
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 175)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance14
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 80)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 693)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(999, 26)
        Me.lab_F_options_2.TabIndex = 5
        Me.lab_F_options_2.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 667)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(999, 26)
        Me.lab_F_options_1.TabIndex = 6
        Me.lab_F_options_1.Text = "xxx F2 - Redoslijed    f3 - Notmativ    F5 - upis artikla    F6 - izmjena p" & _
            "odataka"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UltraButton_PregledPodataka
        '
        Me.UltraButton_PregledPodataka.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PregledPodataka.Appearance = Appearance15
        Me.UltraButton_PregledPodataka.Location = New System.Drawing.Point(536, 3)
        Me.UltraButton_PregledPodataka.Name = "UltraButton_PregledPodataka"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PregledPodataka.PressedAppearance = Appearance16
        Me.UltraButton_PregledPodataka.ShowOutline = False
        Me.UltraButton_PregledPodataka.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_PregledPodataka.TabIndex = 6
        Me.UltraButton_PregledPodataka.Text = "xPregled podataka"
        Me.UltraButton_PregledPodataka.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.Appearance = Appearance17
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(783, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.PressedAppearance = Appearance18
        Me.UltraButton_Tisak.ShowOutline = False
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Tisak.TabIndex = 10
        Me.UltraButton_Tisak.Text = "xTisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Brisi
        '
        Me.UltraButton_Brisi.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Brisi.Appearance = Appearance19
        Me.UltraButton_Brisi.Location = New System.Drawing.Point(446, 3)
        Me.UltraButton_Brisi.Name = "UltraButton_Brisi"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Brisi.PressedAppearance = Appearance20
        Me.UltraButton_Brisi.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Brisi.TabIndex = 5
        Me.UltraButton_Brisi.Text = "xBrisanje"
        Me.UltraButton_Brisi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Izmjena
        '
        Me.UltraButton_Izmjena.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Izmjena.Appearance = Appearance21
        Me.UltraButton_Izmjena.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Izmjena.Location = New System.Drawing.Point(357, 3)
        Me.UltraButton_Izmjena.Name = "UltraButton_Izmjena"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Izmjena.PressedAppearance = Appearance22
        Me.UltraButton_Izmjena.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Izmjena.TabIndex = 4
        Me.UltraButton_Izmjena.Text = "xIzmjena"
        Me.UltraButton_Izmjena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Upis
        '
        Me.UltraButton_Upis.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Upis.Appearance = Appearance23
        Me.UltraButton_Upis.Location = New System.Drawing.Point(268, 3)
        Me.UltraButton_Upis.Name = "UltraButton_Upis"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Upis.PressedAppearance = Appearance24
        Me.UltraButton_Upis.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Upis.TabIndex = 3
        Me.UltraButton_Upis.Text = "xUpis"
        Me.UltraButton_Upis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance25
        Me.UltraButton_Redoslijed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(4, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance26
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Redoslijed.TabIndex = 0
        Me.UltraButton_Redoslijed.Text = "xRedoslijed"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance27
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(890, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance28
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Cancel.TabIndex = 11
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Filter)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_SearchBarCode)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Prikaz)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_PregledPodataka)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Upis)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Izmjena)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Brisi)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 638)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(980, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 8
        '
        'UltraButton_Filter
        '
        Me.UltraButton_Filter.AcceptsFocus = False
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Filter.Appearance = Appearance29
        Me.UltraButton_Filter.Location = New System.Drawing.Point(180, 3)
        Me.UltraButton_Filter.Name = "UltraButton_Filter"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Filter.PressedAppearance = Appearance30
        Me.UltraButton_Filter.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Filter.TabIndex = 2
        Me.UltraButton_Filter.Text = "xFilter"
        Me.UltraButton_Filter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_SearchBarCode
        '
        Me.UltraButton_SearchBarCode.AcceptsFocus = False
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SearchBarCode.Appearance = Appearance31
        Me.UltraButton_SearchBarCode.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_SearchBarCode.Location = New System.Drawing.Point(631, 3)
        Me.UltraButton_SearchBarCode.Name = "UltraButton_SearchBarCode"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SearchBarCode.PressedAppearance = Appearance32
        Me.UltraButton_SearchBarCode.ShowOutline = False
        Me.UltraButton_SearchBarCode.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_SearchBarCode.TabIndex = 7
        Me.UltraButton_SearchBarCode.Text = "xPretraga po barkodu"
        Me.UltraButton_SearchBarCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Prikaz
        '
        Me.UltraButton_Prikaz.AcceptsFocus = False
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.Appearance = Appearance33
        Me.UltraButton_Prikaz.Location = New System.Drawing.Point(92, 3)
        Me.UltraButton_Prikaz.Name = "UltraButton_Prikaz"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.PressedAppearance = Appearance34
        Me.UltraButton_Prikaz.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Prikaz.TabIndex = 1
        Me.UltraButton_Prikaz.Text = "xPrikaz"
        Me.UltraButton_Prikaz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_kategorija
        '
        Me.lbl_kategorija.AccessibleDescription = ""
        Me.lbl_kategorija.AutoEllipsis = True
        Me.lbl_kategorija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kategorija.Location = New System.Drawing.Point(75, 79)
        Me.lbl_kategorija.Name = "lbl_kategorija"
        Me.lbl_kategorija.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_kategorija.Size = New System.Drawing.Size(66, 16)
        Me.lbl_kategorija.TabIndex = 7
        Me.lbl_kategorija.Text = "x Usluga"
        Me.lbl_kategorija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat28
        '
        Me.lbl_stat28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat28.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat28.Location = New System.Drawing.Point(6, 79)
        Me.lbl_stat28.Name = "lbl_stat28"
        Me.lbl_stat28.Size = New System.Drawing.Size(68, 16)
        Me.lbl_stat28.TabIndex = 6
        Me.lbl_stat28.Text = "xKategorija:"
        Me.lbl_stat28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat26
        '
        Me.lbl_stat26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat26.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat26.Location = New System.Drawing.Point(327, 62)
        Me.lbl_stat26.Name = "lbl_stat26"
        Me.lbl_stat26.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat26.TabIndex = 20
        Me.lbl_stat26.Text = "xP.naknada:"
        Me.lbl_stat26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_povratna_naknada
        '
        Me.lbl_povratna_naknada.AutoEllipsis = True
        Me.lbl_povratna_naknada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_povratna_naknada.Location = New System.Drawing.Point(402, 62)
        Me.lbl_povratna_naknada.Name = "lbl_povratna_naknada"
        Me.lbl_povratna_naknada.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_povratna_naknada.Size = New System.Drawing.Size(124, 16)
        Me.lbl_povratna_naknada.TabIndex = 21
        Me.lbl_povratna_naknada.Text = "x 23,56"
        Me.lbl_povratna_naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat23
        '
        Me.lbl_stat23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat23.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat23.Location = New System.Drawing.Point(527, 79)
        Me.lbl_stat23.Name = "lbl_stat23"
        Me.lbl_stat23.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat23.TabIndex = 32
        Me.lbl_stat23.Text = "x MPC 3:"
        Me.lbl_stat23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_price_3_mpc
        '
        Me.lbl_price_3_mpc.AutoEllipsis = True
        Me.lbl_price_3_mpc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_3_mpc.Location = New System.Drawing.Point(602, 79)
        Me.lbl_price_3_mpc.Name = "lbl_price_3_mpc"
        Me.lbl_price_3_mpc.Size = New System.Drawing.Size(91, 16)
        Me.lbl_price_3_mpc.TabIndex = 33
        Me.lbl_price_3_mpc.Text = "x23.345,56"
        Me.lbl_price_3_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat22
        '
        Me.lbl_stat22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat22.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat22.Location = New System.Drawing.Point(527, 62)
        Me.lbl_stat22.Name = "lbl_stat22"
        Me.lbl_stat22.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat22.TabIndex = 30
        Me.lbl_stat22.Text = "x MPC 2:"
        Me.lbl_stat22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_price_2_mpc
        '
        Me.lbl_price_2_mpc.AutoEllipsis = True
        Me.lbl_price_2_mpc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_2_mpc.Location = New System.Drawing.Point(602, 62)
        Me.lbl_price_2_mpc.Name = "lbl_price_2_mpc"
        Me.lbl_price_2_mpc.Size = New System.Drawing.Size(91, 16)
        Me.lbl_price_2_mpc.TabIndex = 31
        Me.lbl_price_2_mpc.Text = "x23.345,56"
        Me.lbl_price_2_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat21
        '
        Me.lbl_stat21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat21.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat21.Location = New System.Drawing.Point(527, 45)
        Me.lbl_stat21.Name = "lbl_stat21"
        Me.lbl_stat21.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat21.TabIndex = 28
        Me.lbl_stat21.Text = "xCijena MPC:"
        Me.lbl_stat21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_price_mpc
        '
        Me.lbl_price_mpc.AutoEllipsis = True
        Me.lbl_price_mpc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_mpc.Location = New System.Drawing.Point(602, 45)
        Me.lbl_price_mpc.Name = "lbl_price_mpc"
        Me.lbl_price_mpc.Size = New System.Drawing.Size(91, 16)
        Me.lbl_price_mpc.TabIndex = 29
        Me.lbl_price_mpc.Text = "x23.345,56"
        Me.lbl_price_mpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_size_index
        '
        Me.lbl_size_index.AutoEllipsis = True
        Me.lbl_size_index.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_size_index.Location = New System.Drawing.Point(229, 79)
        Me.lbl_size_index.Name = "lbl_size_index"
        Me.lbl_size_index.Size = New System.Drawing.Size(92, 16)
        Me.lbl_size_index.TabIndex = 15
        Me.lbl_size_index.Text = "x1"
        Me.lbl_size_index.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat19
        '
        Me.lbl_stat19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat19.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat19.Location = New System.Drawing.Point(142, 79)
        Me.lbl_stat19.Name = "lbl_stat19"
        Me.lbl_stat19.Size = New System.Drawing.Size(86, 16)
        Me.lbl_stat19.TabIndex = 14
        Me.lbl_stat19.Text = "xIndex velicine:"
        Me.lbl_stat19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_color_index
        '
        Me.lbl_color_index.AutoEllipsis = True
        Me.lbl_color_index.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_color_index.Location = New System.Drawing.Point(229, 62)
        Me.lbl_color_index.Name = "lbl_color_index"
        Me.lbl_color_index.Size = New System.Drawing.Size(92, 16)
        Me.lbl_color_index.TabIndex = 13
        Me.lbl_color_index.Text = "x1"
        Me.lbl_color_index.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat18
        '
        Me.lbl_stat18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat18.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat18.Location = New System.Drawing.Point(142, 62)
        Me.lbl_stat18.Name = "lbl_stat18"
        Me.lbl_stat18.Size = New System.Drawing.Size(86, 16)
        Me.lbl_stat18.TabIndex = 12
        Me.lbl_stat18.Text = "xIndex boje:"
        Me.lbl_stat18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_barcode
        '
        Me.lbl_barcode.AccessibleDescription = ""
        Me.lbl_barcode.AutoEllipsis = True
        Me.lbl_barcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_barcode.Location = New System.Drawing.Point(703, 31)
        Me.lbl_barcode.Name = "lbl_barcode"
        Me.lbl_barcode.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_barcode.Size = New System.Drawing.Size(126, 16)
        Me.lbl_barcode.TabIndex = 37
        Me.lbl_barcode.Text = "x 2365436654534456"
        Me.lbl_barcode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_artikal_aktivan
        '
        Me.lbl_artikal_aktivan.AutoEllipsis = True
        Me.lbl_artikal_aktivan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_aktivan.Location = New System.Drawing.Point(229, 45)
        Me.lbl_artikal_aktivan.Name = "lbl_artikal_aktivan"
        Me.lbl_artikal_aktivan.Size = New System.Drawing.Size(92, 16)
        Me.lbl_artikal_aktivan.TabIndex = 11
        Me.lbl_artikal_aktivan.Text = "x DA"
        Me.lbl_artikal_aktivan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat14
        '
        Me.lbl_stat14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat14.Location = New System.Drawing.Point(703, 14)
        Me.lbl_stat14.Name = "lbl_stat14"
        Me.lbl_stat14.Size = New System.Drawing.Size(126, 16)
        Me.lbl_stat14.TabIndex = 36
        Me.lbl_stat14.Text = "xBar code:"
        Me.lbl_stat14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat15
        '
        Me.lbl_stat15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat15.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat15.Location = New System.Drawing.Point(142, 45)
        Me.lbl_stat15.Name = "lbl_stat15"
        Me.lbl_stat15.Size = New System.Drawing.Size(86, 16)
        Me.lbl_stat15.TabIndex = 10
        Me.lbl_stat15.Text = "xArtikal aktivan:"
        Me.lbl_stat15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat16
        '
        Me.lbl_stat16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat16.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat16.Location = New System.Drawing.Point(834, 16)
        Me.lbl_stat16.Name = "lbl_stat16"
        Me.lbl_stat16.Size = New System.Drawing.Size(172, 16)
        Me.lbl_stat16.TabIndex = 41
        Me.lbl_stat16.Text = "x Opis artikla:"
        Me.lbl_stat16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat10
        '
        Me.lbl_stat10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat10.Location = New System.Drawing.Point(327, 45)
        Me.lbl_stat10.Name = "lbl_stat10"
        Me.lbl_stat10.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat10.TabIndex = 16
        Me.lbl_stat10.Text = "xGrupa:"
        Me.lbl_stat10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat7
        '
        Me.lbl_stat7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat7.Location = New System.Drawing.Point(527, 28)
        Me.lbl_stat7.Name = "lbl_stat7"
        Me.lbl_stat7.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat7.TabIndex = 26
        Me.lbl_stat7.Text = "x(P.D.V.):"
        Me.lbl_stat7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(527, 11)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat4.TabIndex = 24
        Me.lbl_stat4.Text = "xCijena VPC:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_PDV
        '
        Me.lbl_PDV.AutoEllipsis = True
        Me.lbl_PDV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_PDV.Location = New System.Drawing.Point(602, 28)
        Me.lbl_PDV.Name = "lbl_PDV"
        Me.lbl_PDV.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_PDV.Size = New System.Drawing.Size(91, 16)
        Me.lbl_PDV.TabIndex = 27
        Me.lbl_PDV.Text = "x 23,56"
        Me.lbl_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_articleGroup
        '
        Me.lbl_articleGroup.AutoEllipsis = True
        Me.lbl_articleGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_articleGroup.Location = New System.Drawing.Point(402, 45)
        Me.lbl_articleGroup.Name = "lbl_articleGroup"
        Me.lbl_articleGroup.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_articleGroup.Size = New System.Drawing.Size(124, 16)
        Me.lbl_articleGroup.TabIndex = 17
        Me.lbl_articleGroup.Text = "x 23,56"
        Me.lbl_articleGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_price_vpc
        '
        Me.lbl_price_vpc.AutoEllipsis = True
        Me.lbl_price_vpc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_price_vpc.Location = New System.Drawing.Point(602, 11)
        Me.lbl_price_vpc.Name = "lbl_price_vpc"
        Me.lbl_price_vpc.Size = New System.Drawing.Size(91, 16)
        Me.lbl_price_vpc.TabIndex = 25
        Me.lbl_price_vpc.Text = "x23.345,56"
        Me.lbl_price_vpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(6, 45)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(36, 16)
        Me.lbl_stat2.TabIndex = 2
        Me.lbl_stat2.Text = "xJMJ:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1
        '
        Me.lbl_stat1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(6, 62)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(40, 16)
        Me.lbl_stat1.TabIndex = 4
        Me.lbl_stat1.Text = "xSifra:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_jmj
        '
        Me.lbl_jmj.AutoEllipsis = True
        Me.lbl_jmj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_jmj.Location = New System.Drawing.Point(43, 45)
        Me.lbl_jmj.Name = "lbl_jmj"
        Me.lbl_jmj.Size = New System.Drawing.Size(98, 16)
        Me.lbl_jmj.TabIndex = 3
        Me.lbl_jmj.Text = "x kol"
        Me.lbl_jmj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat3
        '
        Me.lbl_stat3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(5, 20)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(84, 16)
        Me.lbl_stat3.TabIndex = 0
        Me.lbl_stat3.Text = "xNaziv artikla:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_sifra
        '
        Me.lbl_sifra.AutoEllipsis = True
        Me.lbl_sifra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sifra.Location = New System.Drawing.Point(47, 62)
        Me.lbl_sifra.Name = "lbl_sifra"
        Me.lbl_sifra.Size = New System.Drawing.Size(94, 16)
        Me.lbl_sifra.TabIndex = 5
        Me.lbl_sifra.Text = "x 002345"
        Me.lbl_sifra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_name
        '
        Me.lbl_name.AutoEllipsis = True
        Me.lbl_name.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(90, 14)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(436, 28)
        Me.lbl_name.TabIndex = 1
        Me.lbl_name.Text = "Neko ime artiklaqj koje idejq do 25 znakova"
        '
        'lbl_opis
        '
        Me.lbl_opis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_opis.AutoEllipsis = True
        Me.lbl_opis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_opis.Location = New System.Drawing.Point(834, 34)
        Me.lbl_opis.Name = "lbl_opis"
        Me.lbl_opis.Size = New System.Drawing.Size(150, 61)
        Me.lbl_opis.TabIndex = 42
        Me.lbl_opis.Text = "x Opis artikla ide ovdje"
        '
        'picbox_barcode_empty
        '
        Me.picbox_barcode_empty.Enabled = False
        Me.picbox_barcode_empty.Image = My.Resources.Resources.img_barcode_empty_170_x_46
        Me.picbox_barcode_empty.Location = New System.Drawing.Point(703, 49)
        Me.picbox_barcode_empty.Name = "picbox_barcode_empty"
        Me.picbox_barcode_empty.Size = New System.Drawing.Size(126, 41)
        Me.picbox_barcode_empty.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picbox_barcode_empty.TabIndex = 32
        Me.picbox_barcode_empty.TabStop = False
        Me.picbox_barcode_empty.Visible = False
        '
        'Barcode_Artikal
        '
        Me.Barcode_Artikal.BackColor = System.Drawing.Color.White
        Me.Barcode_Artikal.BarcodeHeightInch = New Decimal(New Integer() {427, 0, 0, 196608})
        Me.Barcode_Artikal.BarcodeHeightMilli = New Decimal(New Integer() {10848, 0, 0, 196608})
        Me.Barcode_Artikal.BarcodeWidthInch = New Decimal(New Integer() {1312, 0, 0, 196608})
        Me.Barcode_Artikal.BarcodeWidthMilli = New Decimal(New Integer() {33338, 0, 0, 196608})
        Me.Barcode_Artikal.BarRatio = 3.0R
        Me.Barcode_Artikal.BoundaryZoneX = 100
        Me.Barcode_Artikal.BoundaryZoneXInch = New Decimal(New Integer() {69, 0, 0, 196608})
        Me.Barcode_Artikal.BoundaryZoneXMilli = New Decimal(New Integer() {1764, 0, 0, 196608})
        Me.Barcode_Artikal.BoundaryZoneY = 50
        Me.Barcode_Artikal.BoundaryZoneYInch = New Decimal(New Integer() {35, 0, 0, 196608})
        Me.Barcode_Artikal.BoundaryZoneYMilli = New Decimal(New Integer() {882, 0, 0, 196608})
        Me.Barcode_Artikal.DisplayText = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeDisplayText.Bottom
        Me.Barcode_Artikal.Enabled = False
        Me.Barcode_Artikal.ForeColor = System.Drawing.Color.Black
        Me.Barcode_Artikal.Location = New System.Drawing.Point(703, 49)
        Me.Barcode_Artikal.Margin = New System.Windows.Forms.Padding(11)
        Me.Barcode_Artikal.Name = "Barcode_Artikal"
        Me.Barcode_Artikal.NarrowBarWidthInch = New Decimal(New Integer() {14, 0, 0, 196608})
        Me.Barcode_Artikal.NarrowBarWidthMilli = New Decimal(New Integer() {353, 0, 0, 196608})
        Me.Barcode_Artikal.PreviousRotation = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeRotation.No_Rotation
        Me.Barcode_Artikal.Size = New System.Drawing.Size(126, 41)
        Me.Barcode_Artikal.TabIndex = 38
        Me.Barcode_Artikal.TextDistanceInch = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Barcode_Artikal.TextDistanceMilli = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Barcode_Artikal.TextFilter = Nothing
        Me.Barcode_Artikal.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'lbl_search_static
        '
        Me.lbl_search_static.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_search_static.Location = New System.Drawing.Point(114, 0)
        Me.lbl_search_static.Name = "lbl_search_static"
        Me.lbl_search_static.Size = New System.Drawing.Size(392, 26)
        Me.lbl_search_static.TabIndex = 0
        Me.lbl_search_static.Text = "x Tekst pretrage:"
        Me.lbl_search_static.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Pretraga
        '
        Me.Panel_Pretraga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Pretraga.Controls.Add(Me.lbl_search)
        Me.Panel_Pretraga.Controls.Add(Me.lbl_search_static)
        Me.Panel_Pretraga.Location = New System.Drawing.Point(4, 173)
        Me.Panel_Pretraga.Name = "Panel_Pretraga"
        Me.Panel_Pretraga.Size = New System.Drawing.Size(991, 27)
        Me.Panel_Pretraga.TabIndex = 3
        '
        'lbl_search
        '
        Me.lbl_search.ForeColor = System.Drawing.Color.White
        Me.lbl_search.Location = New System.Drawing.Point(508, 0)
        Me.lbl_search.Name = "lbl_search"
        Me.lbl_search.Size = New System.Drawing.Size(418, 26)
        Me.lbl_search.TabIndex = 1
        Me.lbl_search.Text = "x Text goes here"
        Me.lbl_search.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_filter
        '
        Me.lbl_filter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_filter.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_filter.Location = New System.Drawing.Point(544, 0)
        Me.lbl_filter.Name = "lbl_filter"
        Me.lbl_filter.Size = New System.Drawing.Size(400, 16)
        Me.lbl_filter.TabIndex = 1
        Me.lbl_filter.Text = "x Filter: svi artikli"
        Me.lbl_filter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_DetaljiArtikla
        '
        Me.GroupBox_DetaljiArtikla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat29)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_min_kol)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat16)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_opis)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_kategorija)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat28)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat26)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat3)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_povratna_naknada)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_name)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_sifra)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_jmj)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat23)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat1)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_price_3_mpc)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat2)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat22)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_price_2_mpc)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_barcode)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.picbox_barcode_empty)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat21)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat14)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_price_mpc)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat10)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.Barcode_Artikal)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_articleGroup)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_artikal_aktivan)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_price_vpc)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_size_index)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_PDV)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat19)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat4)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_color_index)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat7)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat18)
        Me.GroupBox_DetaljiArtikla.Controls.Add(Me.lbl_stat15)
        Me.GroupBox_DetaljiArtikla.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_DetaljiArtikla.Location = New System.Drawing.Point(4, 69)
        Me.GroupBox_DetaljiArtikla.Name = "GroupBox_DetaljiArtikla"
        Me.GroupBox_DetaljiArtikla.Size = New System.Drawing.Size(991, 100)
        Me.GroupBox_DetaljiArtikla.TabIndex = 2
        Me.GroupBox_DetaljiArtikla.TabStop = False
        '
        'lbl_stat29
        '
        Me.lbl_stat29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat29.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat29.Location = New System.Drawing.Point(327, 79)
        Me.lbl_stat29.Name = "lbl_stat29"
        Me.lbl_stat29.Size = New System.Drawing.Size(74, 16)
        Me.lbl_stat29.TabIndex = 43
        Me.lbl_stat29.Text = "xMin. Kol.:"
        Me.lbl_stat29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_min_kol
        '
        Me.lbl_min_kol.AutoEllipsis = True
        Me.lbl_min_kol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_min_kol.Location = New System.Drawing.Point(402, 79)
        Me.lbl_min_kol.Name = "lbl_min_kol"
        Me.lbl_min_kol.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_min_kol.Size = New System.Drawing.Size(124, 16)
        Me.lbl_min_kol.TabIndex = 44
        Me.lbl_min_kol.Text = "x 23,56"
        Me.lbl_min_kol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel_uppertext
        '
        Me.panel_uppertext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_uppertext.Controls.Add(Me.lbl_filter)
        Me.panel_uppertext.Controls.Add(Me.lbl_sortBy)
        Me.panel_uppertext.Location = New System.Drawing.Point(4, 51)
        Me.panel_uppertext.Name = "panel_uppertext"
        Me.panel_uppertext.Size = New System.Drawing.Size(989, 16)
        Me.panel_uppertext.TabIndex = 1
        '
        'frm_Osnovno_ARTIKLI_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.panel_uppertext)
        Me.Controls.Add(Me.GroupBox_DetaljiArtikla)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.PanelMain2)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.Panel_Pretraga)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Osnovno_ARTIKLI_List"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Osnovno_ARTIKLI_List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelMain2.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        CType(Me.picbox_barcode_empty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Pretraga.ResumeLayout(False)
        Me.GroupBox_DetaljiArtikla.ResumeLayout(False)
        Me.panel_uppertext.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
