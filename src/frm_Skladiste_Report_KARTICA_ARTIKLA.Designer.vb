Partial Class frm_Skladiste_Report_KARTICA_ARTIKLA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_Report_KARTICA_ARTIKLA))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement5 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement6 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lbl_period = New System.Windows.Forms.Label
        Me.lbl_main = New System.Windows.Forms.Label
        Me.lab_F_options_2 = New System.Windows.Forms.Label
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.lbl_artikal_naziv = New System.Windows.Forms.Label
        Me.lbl_stat_1_1 = New System.Windows.Forms.Label
        Me.lbl_stat_1_3 = New System.Windows.Forms.Label
        Me.lbl_stat_1_2 = New System.Windows.Forms.Label
        Me.lbl_JMJ = New System.Windows.Forms.Label
        Me.gbox_artikal = New System.Windows.Forms.GroupBox
        Me.lbl_grupa = New System.Windows.Forms.Label
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.PanelGrid = New System.Windows.Forms.Panel
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel
        Me.UltraChart_Main = New Infragistics.Win.UltraWinChart.UltraChart
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel
        Me.UltraButton_UrediDokument = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Detalji_Dokumenta = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_Text = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_RightAll = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_Minus = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_LeftAll = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_Left = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_Right = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_Plus = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Graf_All = New Infragistics.Win.Misc.UltraButton
        Me.lab_F_options_1 = New System.Windows.Forms.Label
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_start_saldo = New System.Windows.Forms.Label
        Me.lbl_stat_3_1 = New System.Windows.Forms.Label
        Me.lbl_start_kolicina = New System.Windows.Forms.Label
        Me.lbl_stat_3_2 = New System.Windows.Forms.Label
        Me.lbl_uk_kolicina_izlaz = New System.Windows.Forms.Label
        Me.lbl_uk_kolicina_stanje = New System.Windows.Forms.Label
        Me.lbl_uk_kolicina_ulaz = New System.Windows.Forms.Label
        Me.lbl_stat_8 = New System.Windows.Forms.Label
        Me.lbl_stat_7 = New System.Windows.Forms.Label
        Me.lbl_stat_6 = New System.Windows.Forms.Label
        Me.lbl_uk_potrazuje = New System.Windows.Forms.Label
        Me.lbl_uk_saldo = New System.Windows.Forms.Label
        Me.lbl_uk_duguje = New System.Windows.Forms.Label
        Me.lbl_stat_11 = New System.Windows.Forms.Label
        Me.lbl_stat_10 = New System.Windows.Forms.Label
        Me.lbl_stat_9 = New System.Windows.Forms.Label
        Me.lbl_valjanost_ocekivani_saldo = New System.Windows.Forms.Label
        Me.lbl_stat_2_1 = New System.Windows.Forms.Label
        Me.lbl_valjanost_saldo_razlika = New System.Windows.Forms.Label
        Me.lbl_stat_2_2 = New System.Windows.Forms.Label
        Me.gbox_kolicine = New System.Windows.Forms.GroupBox
        Me.gbox_valjanost_kartice = New System.Windows.Forms.GroupBox
        Me.lbl_valjanost_info = New System.Windows.Forms.Label
        Me.gbox_saldo = New System.Windows.Forms.GroupBox
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbox_artikal.SuspendLayout()
        Me.PanelGrid.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraChart_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbox_kolicine.SuspendLayout()
        Me.gbox_valjanost_kartice.SuspendLayout()
        Me.gbox_saldo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_period
        '
        Me.lbl_period.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_period.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_period.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_period.Location = New System.Drawing.Point(12, 51)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.Size = New System.Drawing.Size(976, 28)
        Me.lbl_period.TabIndex = 1
        Me.lbl_period.Text = "x Period: 23.09:2009 - 12.12.2013"
        Me.lbl_period.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(12, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(976, 46)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x MATERIJALNA KARTICA ARTIKLA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 694)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(998, 26)
        Me.lab_F_options_2.TabIndex = 6
        Me.lab_F_options_2.Text = "x F7 - Tisak    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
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
        Me.UltraGrid_Main.Size = New System.Drawing.Size(899, 270)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_artikal_naziv
        '
        Me.lbl_artikal_naziv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_artikal_naziv.AutoEllipsis = True
        Me.lbl_artikal_naziv.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_naziv.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_naziv.Location = New System.Drawing.Point(10, 41)
        Me.lbl_artikal_naziv.Name = "lbl_artikal_naziv"
        Me.lbl_artikal_naziv.Size = New System.Drawing.Size(206, 22)
        Me.lbl_artikal_naziv.TabIndex = 1
        Me.lbl_artikal_naziv.Text = "x COCA COLLAg"
        Me.lbl_artikal_naziv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1_1
        '
        Me.lbl_stat_1_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_1.Location = New System.Drawing.Point(8, 20)
        Me.lbl_stat_1_1.Name = "lbl_stat_1_1"
        Me.lbl_stat_1_1.Size = New System.Drawing.Size(118, 20)
        Me.lbl_stat_1_1.TabIndex = 0
        Me.lbl_stat_1_1.Text = "x Naziv artikla:"
        Me.lbl_stat_1_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1_3
        '
        Me.lbl_stat_1_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_3.Location = New System.Drawing.Point(8, 64)
        Me.lbl_stat_1_3.Name = "lbl_stat_1_3"
        Me.lbl_stat_1_3.Size = New System.Drawing.Size(39, 20)
        Me.lbl_stat_1_3.TabIndex = 2
        Me.lbl_stat_1_3.Text = "x JMJ:"
        Me.lbl_stat_1_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_1_2
        '
        Me.lbl_stat_1_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1_2.Location = New System.Drawing.Point(8, 85)
        Me.lbl_stat_1_2.Name = "lbl_stat_1_2"
        Me.lbl_stat_1_2.Size = New System.Drawing.Size(55, 20)
        Me.lbl_stat_1_2.TabIndex = 4
        Me.lbl_stat_1_2.Text = "x Grupa:"
        Me.lbl_stat_1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_JMJ
        '
        Me.lbl_JMJ.AutoEllipsis = True
        Me.lbl_JMJ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_JMJ.ForeColor = System.Drawing.Color.White
        Me.lbl_JMJ.Location = New System.Drawing.Point(48, 64)
        Me.lbl_JMJ.Name = "lbl_JMJ"
        Me.lbl_JMJ.Size = New System.Drawing.Size(91, 20)
        Me.lbl_JMJ.TabIndex = 3
        Me.lbl_JMJ.Text = "x kom"
        Me.lbl_JMJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbox_artikal
        '
        Me.gbox_artikal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_artikal.Controls.Add(Me.lbl_grupa)
        Me.gbox_artikal.Controls.Add(Me.lbl_stat_1_1)
        Me.gbox_artikal.Controls.Add(Me.lbl_artikal_naziv)
        Me.gbox_artikal.Controls.Add(Me.lbl_JMJ)
        Me.gbox_artikal.Controls.Add(Me.lbl_stat_1_2)
        Me.gbox_artikal.Controls.Add(Me.lbl_stat_1_3)
        Me.gbox_artikal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_artikal.Location = New System.Drawing.Point(6, 81)
        Me.gbox_artikal.Name = "gbox_artikal"
        Me.gbox_artikal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbox_artikal.Size = New System.Drawing.Size(222, 110)
        Me.gbox_artikal.TabIndex = 2
        Me.gbox_artikal.TabStop = False
        Me.gbox_artikal.Text = "x Podaci o artiklu"
        '
        'lbl_grupa
        '
        Me.lbl_grupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_grupa.AutoEllipsis = True
        Me.lbl_grupa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_grupa.Location = New System.Drawing.Point(64, 85)
        Me.lbl_grupa.Name = "lbl_grupa"
        Me.lbl_grupa.Size = New System.Drawing.Size(152, 20)
        Me.lbl_grupa.TabIndex = 5
        Me.lbl_grupa.Text = "x Ostalo"
        Me.lbl_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance6
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(893, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Cancel.PressedAppearance = Appearance5
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(81, 72)
        Me.UltraButton_Cancel.TabIndex = 11
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Tisak.Appearance = Appearance7
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(800, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Tisak.PressedAppearance = Appearance8
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(86, 72)
        Me.UltraButton_Tisak.TabIndex = 10
        Me.UltraButton_Tisak.Text = "x Tisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.ForeColor = System.Drawing.Color.Gray
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance10
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_page_up.PressedAppearance = Appearance9
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 50)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance12.ForeColor = System.Drawing.Color.Gray
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance12
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 165)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_page_down.PressedAppearance = Appearance11
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 50)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.ForeColor = System.Drawing.Color.Gray
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance14
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 111)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_down.PressedAppearance = Appearance13
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 50)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.ForeColor = System.Drawing.Color.Gray
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance16
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 57)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_up.PressedAppearance = Appearance15
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 50)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanelGrid
        '
        Me.PanelGrid.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelGrid.Controls.Add(Me.UltraGrid_Main)
        Me.PanelGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGrid.Location = New System.Drawing.Point(0, 0)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(998, 273)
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
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(905, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(86, 270)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraChart_Main
        '
        Me.UltraChart_Main.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.UltraChart_Main.Axis.PE = PaintElement1
        Me.UltraChart_Main.Axis.X.Extent = 60
        Me.UltraChart_Main.Axis.X.Labels.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraChart_Main.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.UltraChart_Main.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.UltraChart_Main.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart_Main.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.UltraChart_Main.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.UltraChart_Main.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.UltraChart_Main.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.X.MajorGridLines.Visible = True
        Me.UltraChart_Main.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.UltraChart_Main.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.X.MinorGridLines.Visible = False
        Me.UltraChart_Main.Axis.X.Visible = True
        Me.UltraChart_Main.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.UltraChart_Main.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.UltraChart_Main.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart_Main.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.X2.Labels.Visible = False
        Me.UltraChart_Main.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.UltraChart_Main.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.X2.MajorGridLines.Visible = True
        Me.UltraChart_Main.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.UltraChart_Main.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.X2.MinorGridLines.Visible = False
        Me.UltraChart_Main.Axis.X2.Visible = False
        Me.UltraChart_Main.Axis.Y.Extent = 20
        Me.UltraChart_Main.Axis.Y.Labels.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.UltraChart_Main.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.UltraChart_Main.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.UltraChart_Main.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.UltraChart_Main.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart_Main.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart_Main.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.UltraChart_Main.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Y.MajorGridLines.Visible = True
        Me.UltraChart_Main.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.UltraChart_Main.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Y.MinorGridLines.Visible = False
        Me.UltraChart_Main.Axis.Y.TickmarkInterval = 100
        Me.UltraChart_Main.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.UltraChart_Main.Axis.Y.Visible = True
        Me.UltraChart_Main.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.UltraChart_Main.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.UltraChart_Main.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.UltraChart_Main.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Y2.Labels.Visible = False
        Me.UltraChart_Main.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.UltraChart_Main.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Y2.MajorGridLines.Visible = True
        Me.UltraChart_Main.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.UltraChart_Main.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Y2.MinorGridLines.Visible = False
        Me.UltraChart_Main.Axis.Y2.Visible = False
        Me.UltraChart_Main.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.Z.Labels.ItemFormatString = ""
        Me.UltraChart_Main.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.UltraChart_Main.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Z.MajorGridLines.Visible = True
        Me.UltraChart_Main.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.UltraChart_Main.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Z.MinorGridLines.Visible = False
        Me.UltraChart_Main.Axis.Z.Visible = False
        Me.UltraChart_Main.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.Z2.Labels.ItemFormatString = ""
        Me.UltraChart_Main.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.UltraChart_Main.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.UltraChart_Main.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.UltraChart_Main.Axis.Z2.Labels.Visible = False
        Me.UltraChart_Main.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.UltraChart_Main.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Z2.MajorGridLines.Visible = True
        Me.UltraChart_Main.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.UltraChart_Main.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.UltraChart_Main.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.UltraChart_Main.Axis.Z2.MinorGridLines.Visible = False
        Me.UltraChart_Main.Axis.Z2.Visible = False
        Me.UltraChart_Main.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UltraChart_Main.Border.CornerRadius = 5
        Me.UltraChart_Main.Border.Thickness = 0
        Me.UltraChart_Main.ColorModel.AlphaLevel = CType(150, Byte)
        Me.UltraChart_Main.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.Office2007
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(36, Byte), Integer))
        PaintElement2.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal
        PaintElement2.FillStopColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(17, Byte), Integer))
        PaintElement3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(176, Byte), Integer))
        PaintElement3.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal
        PaintElement3.FillStopColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient
        PaintElement4.Fill = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(5, Byte), Integer))
        PaintElement4.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal
        PaintElement4.FillStopColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(16, Byte), Integer))
        PaintElement5.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient
        PaintElement5.Fill = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(2, Byte), Integer))
        PaintElement5.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal
        PaintElement5.FillStopColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(81, Byte), Integer))
        PaintElement6.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient
        PaintElement6.Fill = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(10, Byte), Integer))
        PaintElement6.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal
        PaintElement6.FillStopColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.UltraChart_Main.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement2, PaintElement3, PaintElement4, PaintElement5, PaintElement6})
        Me.UltraChart_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraChart_Main.Enabled = False
        Me.UltraChart_Main.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraChart_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraChart_Main.Name = "UltraChart_Main"
        Me.UltraChart_Main.Size = New System.Drawing.Size(998, 163)
        Me.UltraChart_Main.TabIndex = 53
        Me.UltraChart_Main.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_UrediDokument)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Detalji_Dokumenta)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_Text)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_RightAll)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_Minus)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_LeftAll)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_Left)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_Right)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_Plus)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Graf_All)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 638)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 8
        '
        'UltraButton_UrediDokument
        '
        Me.UltraButton_UrediDokument.AcceptsFocus = False
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_UrediDokument.Appearance = Appearance26
        Me.UltraButton_UrediDokument.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_UrediDokument.Location = New System.Drawing.Point(615, 3)
        Me.UltraButton_UrediDokument.Name = "UltraButton_UrediDokument"
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_UrediDokument.PressedAppearance = Appearance25
        Me.UltraButton_UrediDokument.Size = New System.Drawing.Size(83, 72)
        Me.UltraButton_UrediDokument.TabIndex = 12
        Me.UltraButton_UrediDokument.Text = "x Izmjena"
        Me.UltraButton_UrediDokument.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Detalji_Dokumenta
        '
        Me.UltraButton_Detalji_Dokumenta.AcceptsFocus = False
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Detalji_Dokumenta.Appearance = Appearance18
        Me.UltraButton_Detalji_Dokumenta.Location = New System.Drawing.Point(705, 3)
        Me.UltraButton_Detalji_Dokumenta.Name = "UltraButton_Detalji_Dokumenta"
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Detalji_Dokumenta.PressedAppearance = Appearance17
        Me.UltraButton_Detalji_Dokumenta.Size = New System.Drawing.Size(89, 72)
        Me.UltraButton_Detalji_Dokumenta.TabIndex = 9
        Me.UltraButton_Detalji_Dokumenta.Text = "x Detalji"
        Me.UltraButton_Detalji_Dokumenta.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf
        '
        Me.UltraButton_Graf.AcceptsFocus = False
        Me.UltraButton_Graf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf.Appearance = Appearance20
        Me.UltraButton_Graf.Location = New System.Drawing.Point(-18, 3)
        Me.UltraButton_Graf.Name = "UltraButton_Graf"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf.PressedAppearance = Appearance19
        Me.UltraButton_Graf.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf.TabIndex = 0
        Me.UltraButton_Graf.Text = "x Graf"
        Me.UltraButton_Graf.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_Text
        '
        Me.UltraButton_Graf_Text.AcceptsFocus = False
        Me.UltraButton_Graf_Text.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Text.Appearance = Appearance22
        Me.UltraButton_Graf_Text.Location = New System.Drawing.Point(55, 3)
        Me.UltraButton_Graf_Text.Name = "UltraButton_Graf_Text"
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Text.PressedAppearance = Appearance21
        Me.UltraButton_Graf_Text.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_Text.TabIndex = 1
        Me.UltraButton_Graf_Text.Text = "x G text"
        Me.UltraButton_Graf_Text.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_RightAll
        '
        Me.UltraButton_Graf_RightAll.AcceptsFocus = False
        Me.UltraButton_Graf_RightAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_RightAll.Appearance = Appearance27
        Me.UltraButton_Graf_RightAll.Location = New System.Drawing.Point(547, 3)
        Me.UltraButton_Graf_RightAll.Name = "UltraButton_Graf_RightAll"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_RightAll.PressedAppearance = Appearance28
        Me.UltraButton_Graf_RightAll.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_RightAll.TabIndex = 8
        Me.UltraButton_Graf_RightAll.Text = "x G >>"
        Me.UltraButton_Graf_RightAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_Minus
        '
        Me.UltraButton_Graf_Minus.AcceptsFocus = False
        Me.UltraButton_Graf_Minus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Minus.Appearance = Appearance29
        Me.UltraButton_Graf_Minus.Location = New System.Drawing.Point(269, 3)
        Me.UltraButton_Graf_Minus.Name = "UltraButton_Graf_Minus"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Minus.PressedAppearance = Appearance30
        Me.UltraButton_Graf_Minus.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_Minus.TabIndex = 4
        Me.UltraButton_Graf_Minus.Text = "x G -"
        Me.UltraButton_Graf_Minus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_LeftAll
        '
        Me.UltraButton_Graf_LeftAll.AcceptsFocus = False
        Me.UltraButton_Graf_LeftAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_LeftAll.Appearance = Appearance31
        Me.UltraButton_Graf_LeftAll.Location = New System.Drawing.Point(339, 3)
        Me.UltraButton_Graf_LeftAll.Name = "UltraButton_Graf_LeftAll"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_LeftAll.PressedAppearance = Appearance32
        Me.UltraButton_Graf_LeftAll.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_LeftAll.TabIndex = 5
        Me.UltraButton_Graf_LeftAll.Text = "x G <<"
        Me.UltraButton_Graf_LeftAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_Left
        '
        Me.UltraButton_Graf_Left.AcceptsFocus = False
        Me.UltraButton_Graf_Left.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Left.Appearance = Appearance33
        Me.UltraButton_Graf_Left.Location = New System.Drawing.Point(408, 3)
        Me.UltraButton_Graf_Left.Name = "UltraButton_Graf_Left"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Left.PressedAppearance = Appearance34
        Me.UltraButton_Graf_Left.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_Left.TabIndex = 6
        Me.UltraButton_Graf_Left.Text = "x G <"
        Me.UltraButton_Graf_Left.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_Right
        '
        Me.UltraButton_Graf_Right.AcceptsFocus = False
        Me.UltraButton_Graf_Right.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Right.Appearance = Appearance35
        Me.UltraButton_Graf_Right.Location = New System.Drawing.Point(478, 3)
        Me.UltraButton_Graf_Right.Name = "UltraButton_Graf_Right"
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Right.PressedAppearance = Appearance36
        Me.UltraButton_Graf_Right.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_Right.TabIndex = 7
        Me.UltraButton_Graf_Right.Text = "x G >"
        Me.UltraButton_Graf_Right.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_Plus
        '
        Me.UltraButton_Graf_Plus.AcceptsFocus = False
        Me.UltraButton_Graf_Plus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Plus.Appearance = Appearance24
        Me.UltraButton_Graf_Plus.Location = New System.Drawing.Point(199, 3)
        Me.UltraButton_Graf_Plus.Name = "UltraButton_Graf_Plus"
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_Plus.PressedAppearance = Appearance23
        Me.UltraButton_Graf_Plus.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_Plus.TabIndex = 3
        Me.UltraButton_Graf_Plus.Text = "x G +"
        Me.UltraButton_Graf_Plus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Graf_All
        '
        Me.UltraButton_Graf_All.AcceptsFocus = False
        Me.UltraButton_Graf_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_All.Appearance = Appearance37
        Me.UltraButton_Graf_All.Location = New System.Drawing.Point(127, 3)
        Me.UltraButton_Graf_All.Name = "UltraButton_Graf_All"
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraButton_Graf_All.PressedAppearance = Appearance38
        Me.UltraButton_Graf_All.Size = New System.Drawing.Size(64, 72)
        Me.UltraButton_Graf_All.TabIndex = 2
        Me.UltraButton_Graf_All.Text = "x G sve"
        Me.UltraButton_Graf_All.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 668)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(998, 26)
        Me.lab_F_options_1.TabIndex = 7
        Me.lab_F_options_1.Text = "x F7 - Tisak    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerMain.IsSplitterFixed = True
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 196)
        Me.SplitContainerMain.Margin = New System.Windows.Forms.Padding(5)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        Me.SplitContainerMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainerMain.Panel1MinSize = 0
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainerMain.Panel2MinSize = 0
        Me.SplitContainerMain.Size = New System.Drawing.Size(998, 438)
        Me.SplitContainerMain.SplitterDistance = 163
        Me.SplitContainerMain.SplitterWidth = 2
        Me.SplitContainerMain.TabIndex = 8
        Me.SplitContainerMain.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraChart_Main)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 163)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PanelGrid)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(998, 273)
        Me.Panel2.TabIndex = 1
        '
        'lbl_start_saldo
        '
        Me.lbl_start_saldo.AutoEllipsis = True
        Me.lbl_start_saldo.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_start_saldo.Location = New System.Drawing.Point(109, 21)
        Me.lbl_start_saldo.Name = "lbl_start_saldo"
        Me.lbl_start_saldo.Size = New System.Drawing.Size(130, 24)
        Me.lbl_start_saldo.TabIndex = 1
        Me.lbl_start_saldo.Text = "34.542.234,56"
        Me.lbl_start_saldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_3_1
        '
        Me.lbl_stat_3_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_3_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3_1.Location = New System.Drawing.Point(8, 21)
        Me.lbl_stat_3_1.Name = "lbl_stat_3_1"
        Me.lbl_stat_3_1.Size = New System.Drawing.Size(112, 24)
        Me.lbl_stat_3_1.TabIndex = 0
        Me.lbl_stat_3_1.Text = "x Pocetna kolicina:"
        Me.lbl_stat_3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_start_kolicina
        '
        Me.lbl_start_kolicina.AutoEllipsis = True
        Me.lbl_start_kolicina.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_start_kolicina.Location = New System.Drawing.Point(121, 21)
        Me.lbl_start_kolicina.Name = "lbl_start_kolicina"
        Me.lbl_start_kolicina.Size = New System.Drawing.Size(130, 24)
        Me.lbl_start_kolicina.TabIndex = 1
        Me.lbl_start_kolicina.Text = "40.512.234,56"
        Me.lbl_start_kolicina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_3_2
        '
        Me.lbl_stat_3_2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_3_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_3_2.Location = New System.Drawing.Point(8, 21)
        Me.lbl_stat_3_2.Name = "lbl_stat_3_2"
        Me.lbl_stat_3_2.Size = New System.Drawing.Size(100, 24)
        Me.lbl_stat_3_2.TabIndex = 0
        Me.lbl_stat_3_2.Text = "x Pocetni saldo:"
        Me.lbl_stat_3_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_kolicina_izlaz
        '
        Me.lbl_uk_kolicina_izlaz.AutoEllipsis = True
        Me.lbl_uk_kolicina_izlaz.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_kolicina_izlaz.Location = New System.Drawing.Point(121, 63)
        Me.lbl_uk_kolicina_izlaz.Name = "lbl_uk_kolicina_izlaz"
        Me.lbl_uk_kolicina_izlaz.Size = New System.Drawing.Size(129, 16)
        Me.lbl_uk_kolicina_izlaz.TabIndex = 5
        Me.lbl_uk_kolicina_izlaz.Text = "4.512.234,56"
        Me.lbl_uk_kolicina_izlaz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_uk_kolicina_stanje
        '
        Me.lbl_uk_kolicina_stanje.AutoEllipsis = True
        Me.lbl_uk_kolicina_stanje.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_kolicina_stanje.Location = New System.Drawing.Point(121, 80)
        Me.lbl_uk_kolicina_stanje.Name = "lbl_uk_kolicina_stanje"
        Me.lbl_uk_kolicina_stanje.Size = New System.Drawing.Size(130, 24)
        Me.lbl_uk_kolicina_stanje.TabIndex = 7
        Me.lbl_uk_kolicina_stanje.Text = "4.512.234,56"
        Me.lbl_uk_kolicina_stanje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_uk_kolicina_ulaz
        '
        Me.lbl_uk_kolicina_ulaz.AutoEllipsis = True
        Me.lbl_uk_kolicina_ulaz.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_kolicina_ulaz.Location = New System.Drawing.Point(121, 46)
        Me.lbl_uk_kolicina_ulaz.Name = "lbl_uk_kolicina_ulaz"
        Me.lbl_uk_kolicina_ulaz.Size = New System.Drawing.Size(129, 16)
        Me.lbl_uk_kolicina_ulaz.TabIndex = 3
        Me.lbl_uk_kolicina_ulaz.Text = "4.512.234,56"
        Me.lbl_uk_kolicina_ulaz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_8
        '
        Me.lbl_stat_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_8.Location = New System.Drawing.Point(8, 80)
        Me.lbl_stat_8.Name = "lbl_stat_8"
        Me.lbl_stat_8.Size = New System.Drawing.Size(112, 24)
        Me.lbl_stat_8.TabIndex = 6
        Me.lbl_stat_8.Text = "x Stanje skladista:"
        Me.lbl_stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_7
        '
        Me.lbl_stat_7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_7.Location = New System.Drawing.Point(8, 63)
        Me.lbl_stat_7.Name = "lbl_stat_7"
        Me.lbl_stat_7.Size = New System.Drawing.Size(112, 16)
        Me.lbl_stat_7.TabIndex = 4
        Me.lbl_stat_7.Text = "x Uk. izlazna kol.:"
        Me.lbl_stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_6
        '
        Me.lbl_stat_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_6.Location = New System.Drawing.Point(8, 46)
        Me.lbl_stat_6.Name = "lbl_stat_6"
        Me.lbl_stat_6.Size = New System.Drawing.Size(112, 16)
        Me.lbl_stat_6.TabIndex = 2
        Me.lbl_stat_6.Text = "x Uk. ulazna kol.:"
        Me.lbl_stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_uk_potrazuje
        '
        Me.lbl_uk_potrazuje.AutoEllipsis = True
        Me.lbl_uk_potrazuje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_potrazuje.Location = New System.Drawing.Point(109, 63)
        Me.lbl_uk_potrazuje.Name = "lbl_uk_potrazuje"
        Me.lbl_uk_potrazuje.Size = New System.Drawing.Size(129, 16)
        Me.lbl_uk_potrazuje.TabIndex = 5
        Me.lbl_uk_potrazuje.Text = "4.512.234,56"
        Me.lbl_uk_potrazuje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_uk_saldo
        '
        Me.lbl_uk_saldo.AutoEllipsis = True
        Me.lbl_uk_saldo.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_uk_saldo.Location = New System.Drawing.Point(109, 80)
        Me.lbl_uk_saldo.Name = "lbl_uk_saldo"
        Me.lbl_uk_saldo.Size = New System.Drawing.Size(130, 24)
        Me.lbl_uk_saldo.TabIndex = 7
        Me.lbl_uk_saldo.Text = "4.512.234,56"
        Me.lbl_uk_saldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_uk_duguje
        '
        Me.lbl_uk_duguje.AutoEllipsis = True
        Me.lbl_uk_duguje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_uk_duguje.Location = New System.Drawing.Point(109, 46)
        Me.lbl_uk_duguje.Name = "lbl_uk_duguje"
        Me.lbl_uk_duguje.Size = New System.Drawing.Size(129, 16)
        Me.lbl_uk_duguje.TabIndex = 3
        Me.lbl_uk_duguje.Text = "4.512.234,56"
        Me.lbl_uk_duguje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_11
        '
        Me.lbl_stat_11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_11.Location = New System.Drawing.Point(8, 80)
        Me.lbl_stat_11.Name = "lbl_stat_11"
        Me.lbl_stat_11.Size = New System.Drawing.Size(100, 24)
        Me.lbl_stat_11.TabIndex = 6
        Me.lbl_stat_11.Text = "x Saldo:"
        Me.lbl_stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_10
        '
        Me.lbl_stat_10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_10.Location = New System.Drawing.Point(8, 63)
        Me.lbl_stat_10.Name = "lbl_stat_10"
        Me.lbl_stat_10.Size = New System.Drawing.Size(100, 16)
        Me.lbl_stat_10.TabIndex = 4
        Me.lbl_stat_10.Text = "x Uk. potrazuje:"
        Me.lbl_stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_9
        '
        Me.lbl_stat_9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_9.Location = New System.Drawing.Point(8, 46)
        Me.lbl_stat_9.Name = "lbl_stat_9"
        Me.lbl_stat_9.Size = New System.Drawing.Size(100, 16)
        Me.lbl_stat_9.TabIndex = 2
        Me.lbl_stat_9.Text = "x Uk. duguje:"
        Me.lbl_stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_valjanost_ocekivani_saldo
        '
        Me.lbl_valjanost_ocekivani_saldo.AutoEllipsis = True
        Me.lbl_valjanost_ocekivani_saldo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_valjanost_ocekivani_saldo.Location = New System.Drawing.Point(109, 20)
        Me.lbl_valjanost_ocekivani_saldo.Name = "lbl_valjanost_ocekivani_saldo"
        Me.lbl_valjanost_ocekivani_saldo.Size = New System.Drawing.Size(128, 18)
        Me.lbl_valjanost_ocekivani_saldo.TabIndex = 1
        Me.lbl_valjanost_ocekivani_saldo.Text = "4.512.234,56"
        Me.lbl_valjanost_ocekivani_saldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_1
        '
        Me.lbl_stat_2_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_1.Location = New System.Drawing.Point(8, 20)
        Me.lbl_stat_2_1.Name = "lbl_stat_2_1"
        Me.lbl_stat_2_1.Size = New System.Drawing.Size(100, 18)
        Me.lbl_stat_2_1.TabIndex = 0
        Me.lbl_stat_2_1.Text = "x Ocekivani saldo:"
        Me.lbl_stat_2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_valjanost_saldo_razlika
        '
        Me.lbl_valjanost_saldo_razlika.AutoEllipsis = True
        Me.lbl_valjanost_saldo_razlika.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_valjanost_saldo_razlika.Location = New System.Drawing.Point(109, 39)
        Me.lbl_valjanost_saldo_razlika.Name = "lbl_valjanost_saldo_razlika"
        Me.lbl_valjanost_saldo_razlika.Size = New System.Drawing.Size(130, 22)
        Me.lbl_valjanost_saldo_razlika.TabIndex = 3
        Me.lbl_valjanost_saldo_razlika.Text = "40.512.234,56"
        Me.lbl_valjanost_saldo_razlika.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_stat_2_2
        '
        Me.lbl_stat_2_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_2_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2_2.Location = New System.Drawing.Point(8, 39)
        Me.lbl_stat_2_2.Name = "lbl_stat_2_2"
        Me.lbl_stat_2_2.Size = New System.Drawing.Size(100, 22)
        Me.lbl_stat_2_2.TabIndex = 2
        Me.lbl_stat_2_2.Text = "x Saldo razlika:"
        Me.lbl_stat_2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbox_kolicine
        '
        Me.gbox_kolicine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_kolicine.Controls.Add(Me.lbl_uk_kolicina_ulaz)
        Me.gbox_kolicine.Controls.Add(Me.lbl_stat_6)
        Me.gbox_kolicine.Controls.Add(Me.lbl_start_kolicina)
        Me.gbox_kolicine.Controls.Add(Me.lbl_stat_7)
        Me.gbox_kolicine.Controls.Add(Me.lbl_stat_3_1)
        Me.gbox_kolicine.Controls.Add(Me.lbl_stat_8)
        Me.gbox_kolicine.Controls.Add(Me.lbl_uk_kolicina_stanje)
        Me.gbox_kolicine.Controls.Add(Me.lbl_uk_kolicina_izlaz)
        Me.gbox_kolicine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_kolicine.Location = New System.Drawing.Point(488, 81)
        Me.gbox_kolicine.Name = "gbox_kolicine"
        Me.gbox_kolicine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbox_kolicine.Size = New System.Drawing.Size(258, 110)
        Me.gbox_kolicine.TabIndex = 4
        Me.gbox_kolicine.TabStop = False
        Me.gbox_kolicine.Text = "x Podaci o kolicinama"
        '
        'gbox_valjanost_kartice
        '
        Me.gbox_valjanost_kartice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_valjanost_kartice.Controls.Add(Me.lbl_valjanost_info)
        Me.gbox_valjanost_kartice.Controls.Add(Me.lbl_stat_2_1)
        Me.gbox_valjanost_kartice.Controls.Add(Me.lbl_valjanost_ocekivani_saldo)
        Me.gbox_valjanost_kartice.Controls.Add(Me.lbl_stat_2_2)
        Me.gbox_valjanost_kartice.Controls.Add(Me.lbl_valjanost_saldo_razlika)
        Me.gbox_valjanost_kartice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_valjanost_kartice.Location = New System.Drawing.Point(234, 81)
        Me.gbox_valjanost_kartice.Name = "gbox_valjanost_kartice"
        Me.gbox_valjanost_kartice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbox_valjanost_kartice.Size = New System.Drawing.Size(248, 110)
        Me.gbox_valjanost_kartice.TabIndex = 3
        Me.gbox_valjanost_kartice.TabStop = False
        Me.gbox_valjanost_kartice.Text = "x Valjanost materijalne kartice"
        '
        'lbl_valjanost_info
        '
        Me.lbl_valjanost_info.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_valjanost_info.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_valjanost_info.Location = New System.Drawing.Point(8, 77)
        Me.lbl_valjanost_info.Name = "lbl_valjanost_info"
        Me.lbl_valjanost_info.Size = New System.Drawing.Size(231, 23)
        Me.lbl_valjanost_info.TabIndex = 4
        Me.lbl_valjanost_info.Text = "X GREŠKA U KARTICI ARTIKLA"
        Me.lbl_valjanost_info.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbox_saldo
        '
        Me.gbox_saldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbox_saldo.Controls.Add(Me.lbl_start_saldo)
        Me.gbox_saldo.Controls.Add(Me.lbl_uk_duguje)
        Me.gbox_saldo.Controls.Add(Me.lbl_stat_3_2)
        Me.gbox_saldo.Controls.Add(Me.lbl_stat_9)
        Me.gbox_saldo.Controls.Add(Me.lbl_uk_potrazuje)
        Me.gbox_saldo.Controls.Add(Me.lbl_stat_11)
        Me.gbox_saldo.Controls.Add(Me.lbl_stat_10)
        Me.gbox_saldo.Controls.Add(Me.lbl_uk_saldo)
        Me.gbox_saldo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gbox_saldo.Location = New System.Drawing.Point(752, 81)
        Me.gbox_saldo.Name = "gbox_saldo"
        Me.gbox_saldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbox_saldo.Size = New System.Drawing.Size(246, 110)
        Me.gbox_saldo.TabIndex = 5
        Me.gbox_saldo.TabStop = False
        Me.gbox_saldo.Text = "x Saldo podaci"
        '
        'frm_Skladiste_Report_KARTICA_ARTIKLA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.gbox_saldo)
        Me.Controls.Add(Me.gbox_kolicine)
        Me.Controls.Add(Me.gbox_valjanost_kartice)
        Me.Controls.Add(Me.gbox_artikal)
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_Report_KARTICA_ARTIKLA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_Report_KARTICA_ARTIKLA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbox_artikal.ResumeLayout(False)
        Me.PanelGrid.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraChart_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.gbox_kolicine.ResumeLayout(False)
        Me.gbox_valjanost_kartice.ResumeLayout(False)
        Me.gbox_saldo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
