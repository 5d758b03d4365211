Partial Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_PONUDA_Item))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lbl_Kupac_ID = New System.Windows.Forms.Label
        Me.lbl_Ponudu_kreirao_ID = New System.Windows.Forms.Label
        Me.lbl_Napomena = New System.Windows.Forms.Label
        Me.lbl_Stat_5 = New System.Windows.Forms.Label
        Me.lbl_Nadnevak = New System.Windows.Forms.Label
        Me.lbl_Ponudu_kreirao = New System.Windows.Forms.Label
        Me.lbl_Kupac = New System.Windows.Forms.Label
        Me.lbl_Stat_3 = New System.Windows.Forms.Label
        Me.lbl_Stat_4 = New System.Windows.Forms.Label
        Me.lbl_Stat_2 = New System.Windows.Forms.Label
        Me.lbl_Broj_ponude = New System.Windows.Forms.Label
        Me.lbl_Stat_1 = New System.Windows.Forms.Label
        Me.lbl_main = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.lbl_Stat_7 = New System.Windows.Forms.Label
        Me.lbl_Count_POV_NAK = New System.Windows.Forms.Label
        Me.lbl_Count_TOTAL = New System.Windows.Forms.Label
        Me.lbl_Stat_9 = New System.Windows.Forms.Label
        Me.lbl_Stat_8 = New System.Windows.Forms.Label
        Me.lbl_Count_PDV = New System.Windows.Forms.Label
        Me.lbl_Stat_6 = New System.Windows.Forms.Label
        Me.lbl_Count_OSNOVICA = New System.Windows.Forms.Label
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel
        Me.UltraButton_CijenaBezPop = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Popust_Ponude = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Napomena = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Popust = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cijena = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_SaveAndExit = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Brisi = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Zaglavlje = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Unos = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Kolicina = New Infragistics.Win.Misc.UltraButton
        Me.lab_F_options_1 = New System.Windows.Forms.Label
        Me.lab_F_options_2 = New System.Windows.Forms.Label
        Me.lbl_Osoba_ID = New System.Windows.Forms.Label()
        Me.lbl_Osoba = New System.Windows.Forms.Label()
        Me.lbl_Stat_10 = New System.Windows.Forms.Label()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.lbl_Stat_11 = New System.Windows.Forms.Label()
        Me.PanelMain.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Kupac_ID
        '
        Me.lbl_Kupac_ID.AutoEllipsis = True
        Me.lbl_Kupac_ID.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Kupac_ID.Location = New System.Drawing.Point(450, 62)
        Me.lbl_Kupac_ID.Name = "lbl_Kupac_ID"
        Me.lbl_Kupac_ID.Size = New System.Drawing.Size(24, 31)
        Me.lbl_Kupac_ID.TabIndex = 17
        Me.lbl_Kupac_ID.Text = "X"
        Me.lbl_Kupac_ID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Kupac_ID.Visible = False
        '
        'lbl_Ponudu_kreirao_ID
        '
        Me.lbl_Ponudu_kreirao_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Ponudu_kreirao_ID.AutoEllipsis = True
        Me.lbl_Ponudu_kreirao_ID.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Ponudu_kreirao_ID.Location = New System.Drawing.Point(741, 63)
        Me.lbl_Ponudu_kreirao_ID.Name = "lbl_Ponudu_kreirao_ID"
        Me.lbl_Ponudu_kreirao_ID.Size = New System.Drawing.Size(24, 31)
        Me.lbl_Ponudu_kreirao_ID.TabIndex = 22
        Me.lbl_Ponudu_kreirao_ID.Text = "X"
        Me.lbl_Ponudu_kreirao_ID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Ponudu_kreirao_ID.Visible = False
        '
        'lbl_Napomena
        '
        Me.lbl_Napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Napomena.AutoEllipsis = True
        Me.lbl_Napomena.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Napomena.Location = New System.Drawing.Point(417, 126)
        Me.lbl_Napomena.Name = "lbl_Napomena"
        Me.lbl_Napomena.Size = New System.Drawing.Size(323, 31)
        Me.lbl_Napomena.TabIndex = 25
        Me.lbl_Napomena.Text = "x12345"
        Me.lbl_Napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(268, 126)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(147, 31)
        Me.lbl_Stat_5.TabIndex = 24
        Me.lbl_Stat_5.Text = "x Napomena:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Nadnevak
        '
        Me.lbl_Nadnevak.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Nadnevak.AutoEllipsis = True
        Me.lbl_Nadnevak.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Nadnevak.Location = New System.Drawing.Point(134, 126)
        Me.lbl_Nadnevak.Name = "lbl_Nadnevak"
        Me.lbl_Nadnevak.Size = New System.Drawing.Size(111, 31)
        Me.lbl_Nadnevak.TabIndex = 20
        Me.lbl_Nadnevak.Text = "x12.12.2012"
        Me.lbl_Nadnevak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Ponudu_kreirao
        '
        Me.lbl_Ponudu_kreirao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Ponudu_kreirao.AutoEllipsis = True
        Me.lbl_Ponudu_kreirao.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Ponudu_kreirao.Location = New System.Drawing.Point(741, 94)
        Me.lbl_Ponudu_kreirao.Name = "lbl_Ponudu_kreirao"
        Me.lbl_Ponudu_kreirao.Size = New System.Drawing.Size(251, 31)
        Me.lbl_Ponudu_kreirao.TabIndex = 23
        Me.lbl_Ponudu_kreirao.Text = "x12345"
        Me.lbl_Ponudu_kreirao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Kupac
        '
        Me.lbl_Kupac.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Kupac.AutoEllipsis = True
        Me.lbl_Kupac.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Kupac.Location = New System.Drawing.Point(475, 62)
        Me.lbl_Kupac.Name = "lbl_Kupac"
        Me.lbl_Kupac.Size = New System.Drawing.Size(265, 31)
        Me.lbl_Kupac.TabIndex = 18
        Me.lbl_Kupac.Text = "x12345"
        Me.lbl_Kupac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(2, 126)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(131, 31)
        Me.lbl_Stat_3.TabIndex = 19
        Me.lbl_Stat_3.Text = "x Nadnevak:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(789, 62)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(203, 31)
        Me.lbl_Stat_4.TabIndex = 21
        Me.lbl_Stat_4.Text = "x Ponudu kreirao:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(343, 62)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(131, 31)
        Me.lbl_Stat_2.TabIndex = 16
        Me.lbl_Stat_2.Text = "x Kupac:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Broj_ponude
        '
        Me.lbl_Broj_ponude.AutoEllipsis = True
        Me.lbl_Broj_ponude.Font = New System.Drawing.Font("Tahoma", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Broj_ponude.Location = New System.Drawing.Point(150, 62)
        Me.lbl_Broj_ponude.Name = "lbl_Broj_ponude"
        Me.lbl_Broj_ponude.Size = New System.Drawing.Size(192, 63)
        Me.lbl_Broj_ponude.TabIndex = 15
        Me.lbl_Broj_ponude.Text = "x12345"
        Me.lbl_Broj_ponude.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(2, 62)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(147, 63)
        Me.lbl_Stat_1.TabIndex = 14
        Me.lbl_Stat_1.Text = "x Broj ponude:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(1, 3)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(999, 58)
        Me.lbl_main.TabIndex = 13
        Me.lbl_main.Text = "x PONUDA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.Panel_Buttons_UpDown)
        Me.PanelMain.Controls.Add(Me.UltraGrid_Main)
        Me.PanelMain.Location = New System.Drawing.Point(1, 160)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(999, 412)
        Me.PanelMain.TabIndex = 26
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(902, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(96, 409)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.Gray
        Appearance3.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance3
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(3, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance2
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(84, 90)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance5
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(3, 99)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance4
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(84, 90)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance7
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(4, 291)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance6
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(84, 90)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Gray
        Appearance8.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance8
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(3, 195)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance10
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(84, 90)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGrid_Main
        '
        Me.UltraGrid_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main.DisplayLayout.Appearance = Appearance9
        Me.UltraGrid_Main.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_Main.DisplayLayout.Override.CardAreaAppearance = Appearance12
        Me.UltraGrid_Main.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance13
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.UltraGrid_Main.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Appearance32.BackColor = System.Drawing.Color.Black
        ScrollBarLook2.Appearance = Appearance32
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(896, 409)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_7.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(383, 574)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.Size = New System.Drawing.Size(166, 22)
        Me.lbl_Stat_7.TabIndex = 29
        Me.lbl_Stat_7.Text = "x Povratna naknada:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_POV_NAK
        '
        Me.lbl_Count_POV_NAK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_POV_NAK.AutoEllipsis = True
        Me.lbl_Count_POV_NAK.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_POV_NAK.Location = New System.Drawing.Point(383, 597)
        Me.lbl_Count_POV_NAK.Name = "lbl_Count_POV_NAK"
        Me.lbl_Count_POV_NAK.Size = New System.Drawing.Size(166, 32)
        Me.lbl_Count_POV_NAK.TabIndex = 30
        Me.lbl_Count_POV_NAK.Text = "4.512.234,56"
        Me.lbl_Count_POV_NAK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_TOTAL
        '
        Me.lbl_Count_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_TOTAL.AutoEllipsis = True
        Me.lbl_Count_TOTAL.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_TOTAL.Location = New System.Drawing.Point(718, 598)
        Me.lbl_Count_TOTAL.Name = "lbl_Count_TOTAL"
        Me.lbl_Count_TOTAL.Size = New System.Drawing.Size(179, 32)
        Me.lbl_Count_TOTAL.TabIndex = 34
        Me.lbl_Count_TOTAL.Text = "34.542.234,56"
        Me.lbl_Count_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_9
        '
        Me.lbl_Stat_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_9.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_9.Location = New System.Drawing.Point(718, 575)
        Me.lbl_Stat_9.Name = "lbl_Stat_9"
        Me.lbl_Stat_9.Size = New System.Drawing.Size(179, 22)
        Me.lbl_Stat_9.TabIndex = 33
        Me.lbl_Stat_9.Text = "x Ukupno:"
        Me.lbl_Stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_8
        '
        Me.lbl_Stat_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_8.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_8.Location = New System.Drawing.Point(551, 575)
        Me.lbl_Stat_8.Name = "lbl_Stat_8"
        Me.lbl_Stat_8.Size = New System.Drawing.Size(166, 22)
        Me.lbl_Stat_8.TabIndex = 31
        Me.lbl_Stat_8.Text = "x PDV:"
        Me.lbl_Stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_PDV
        '
        Me.lbl_Count_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_PDV.AutoEllipsis = True
        Me.lbl_Count_PDV.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_PDV.Location = New System.Drawing.Point(551, 598)
        Me.lbl_Count_PDV.Name = "lbl_Count_PDV"
        Me.lbl_Count_PDV.Size = New System.Drawing.Size(166, 32)
        Me.lbl_Count_PDV.TabIndex = 32
        Me.lbl_Count_PDV.Text = "4.512.234,56"
        Me.lbl_Count_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_6
        '
        Me.lbl_Stat_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_6.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_6.Location = New System.Drawing.Point(173, 575)
        Me.lbl_Stat_6.Name = "lbl_Stat_6"
        Me.lbl_Stat_6.Size = New System.Drawing.Size(167, 22)
        Me.lbl_Stat_6.TabIndex = 27
        Me.lbl_Stat_6.Text = "x Osnovica:"
        Me.lbl_Stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_OSNOVICA
        '
        Me.lbl_Count_OSNOVICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_OSNOVICA.AutoEllipsis = True
        Me.lbl_Count_OSNOVICA.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_OSNOVICA.Location = New System.Drawing.Point(173, 598)
        Me.lbl_Count_OSNOVICA.Name = "lbl_Count_OSNOVICA"
        Me.lbl_Count_OSNOVICA.Size = New System.Drawing.Size(167, 32)
        Me.lbl_Count_OSNOVICA.TabIndex = 28
        Me.lbl_Count_OSNOVICA.Text = "5.512.234,56"
        Me.lbl_Count_OSNOVICA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_CijenaBezPop)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Popust_Ponude)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Napomena)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Popust)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cijena)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_SaveAndExit)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Brisi)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Zaglavlje)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Unos)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Kolicina)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(12, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(979, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 37
        '
        'UltraButton_CijenaBezPop
        '
        Me.UltraButton_CijenaBezPop.AcceptsFocus = False
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_CijenaBezPop.Appearance = Appearance14
        Me.UltraButton_CijenaBezPop.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_CijenaBezPop.Location = New System.Drawing.Point(260, 3)
        Me.UltraButton_CijenaBezPop.Name = "UltraButton_CijenaBezPop"
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_CijenaBezPop.PressedAppearance = Appearance15
        Me.UltraButton_CijenaBezPop.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_CijenaBezPop.TabIndex = 11
        Me.UltraButton_CijenaBezPop.Text = "x Cijena stavke bez pop."
        Me.UltraButton_CijenaBezPop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Popust_Ponude
        '
        Me.UltraButton_Popust_Ponude.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_Ponude.Appearance = Appearance17
        Me.UltraButton_Popust_Ponude.Location = New System.Drawing.Point(505, 3)
        Me.UltraButton_Popust_Ponude.Name = "UltraButton_Popust_Ponude"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_Ponude.PressedAppearance = Appearance16
        Me.UltraButton_Popust_Ponude.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Popust_Ponude.TabIndex = 10
        Me.UltraButton_Popust_Ponude.Text = "x Popust ponude"
        Me.UltraButton_Popust_Ponude.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Napomena
        '
        Me.UltraButton_Napomena.AcceptsFocus = False
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Napomena.Appearance = Appearance18
        Me.UltraButton_Napomena.Location = New System.Drawing.Point(586, 3)
        Me.UltraButton_Napomena.Name = "UltraButton_Napomena"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Napomena.PressedAppearance = Appearance20
        Me.UltraButton_Napomena.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Napomena.TabIndex = 9
        Me.UltraButton_Napomena.Text = "x Napomena"
        Me.UltraButton_Napomena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.Appearance = Appearance1
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(829, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.PressedAppearance = Appearance22
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(74, 72)
        Me.UltraButton_Tisak.TabIndex = 8
        Me.UltraButton_Tisak.Text = "x Tisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Popust
        '
        Me.UltraButton_Popust.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust.Appearance = Appearance21
        Me.UltraButton_Popust.Location = New System.Drawing.Point(423, 3)
        Me.UltraButton_Popust.Name = "UltraButton_Popust"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust.PressedAppearance = Appearance19
        Me.UltraButton_Popust.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Popust.TabIndex = 4
        Me.UltraButton_Popust.Text = "x Popust stavke"
        Me.UltraButton_Popust.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cijena
        '
        Me.UltraButton_Cijena.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cijena.Appearance = Appearance23
        Me.UltraButton_Cijena.Location = New System.Drawing.Point(341, 3)
        Me.UltraButton_Cijena.Name = "UltraButton_Cijena"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cijena.PressedAppearance = Appearance24
        Me.UltraButton_Cijena.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Cijena.TabIndex = 3
        Me.UltraButton_Cijena.Text = "x Cijena stavke"
        Me.UltraButton_Cijena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_SaveAndExit
        '
        Me.UltraButton_SaveAndExit.AcceptsFocus = False
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SaveAndExit.Appearance = Appearance26
        Me.UltraButton_SaveAndExit.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_SaveAndExit.Location = New System.Drawing.Point(748, 3)
        Me.UltraButton_SaveAndExit.Name = "UltraButton_SaveAndExit"
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SaveAndExit.PressedAppearance = Appearance25
        Me.UltraButton_SaveAndExit.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_SaveAndExit.TabIndex = 6
        Me.UltraButton_SaveAndExit.Text = "x Snimanje promjena i izlaz"
        Me.UltraButton_SaveAndExit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Brisi
        '
        Me.UltraButton_Brisi.AcceptsFocus = False
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Brisi.Appearance = Appearance28
        Me.UltraButton_Brisi.Location = New System.Drawing.Point(94, 3)
        Me.UltraButton_Brisi.Name = "UltraButton_Brisi"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Brisi.PressedAppearance = Appearance27
        Me.UltraButton_Brisi.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Brisi.TabIndex = 1
        Me.UltraButton_Brisi.Text = "x Brisi stavku"
        Me.UltraButton_Brisi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance30
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(905, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance29
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(90, 72)
        Me.UltraButton_Cancel.TabIndex = 7
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Zaglavlje
        '
        Me.UltraButton_Zaglavlje.AcceptsFocus = False
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Zaglavlje.Appearance = Appearance31
        Me.UltraButton_Zaglavlje.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.UltraButton_Zaglavlje.Location = New System.Drawing.Point(667, 3)
        Me.UltraButton_Zaglavlje.Name = "UltraButton_Zaglavlje"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Zaglavlje.PressedAppearance = Appearance33
        Me.UltraButton_Zaglavlje.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Zaglavlje.TabIndex = 5
        Me.UltraButton_Zaglavlje.Text = "x Zaglavlje ponude"
        Me.UltraButton_Zaglavlje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Unos
        '
        Me.UltraButton_Unos.AcceptsFocus = False
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Unos.Appearance = Appearance34
        Me.UltraButton_Unos.Location = New System.Drawing.Point(7, 3)
        Me.UltraButton_Unos.Name = "UltraButton_Unos"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Unos.PressedAppearance = Appearance35
        Me.UltraButton_Unos.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Unos.TabIndex = 0
        Me.UltraButton_Unos.Text = "x Unos stavke"
        Me.UltraButton_Unos.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Kolicina
        '
        Me.UltraButton_Kolicina.AcceptsFocus = False
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Kolicina.Appearance = Appearance36
        Me.UltraButton_Kolicina.Location = New System.Drawing.Point(178, 3)
        Me.UltraButton_Kolicina.Name = "UltraButton_Kolicina"
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Kolicina.PressedAppearance = Appearance37
        Me.UltraButton_Kolicina.Size = New System.Drawing.Size(80, 72)
        Me.UltraButton_Kolicina.TabIndex = 2
        Me.UltraButton_Kolicina.Text = "x Kolicina stavke"
        Me.UltraButton_Kolicina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 667)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(999, 26)
        Me.lab_F_options_1.TabIndex = 36
        Me.lab_F_options_1.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 693)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(999, 26)
        Me.lab_F_options_2.TabIndex = 35
        Me.lab_F_options_2.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Osoba_ID
        '
        Me.lbl_Osoba_ID.AutoEllipsis = True
        Me.lbl_Osoba_ID.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Osoba_ID.Location = New System.Drawing.Point(450, 94)
        Me.lbl_Osoba_ID.Name = "lbl_Osoba_ID"
        Me.lbl_Osoba_ID.Size = New System.Drawing.Size(24, 31)
        Me.lbl_Osoba_ID.TabIndex = 39
        Me.lbl_Osoba_ID.Text = "X"
        Me.lbl_Osoba_ID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Osoba_ID.Visible = False
        '
        'lbl_Osoba
        '
        Me.lbl_Osoba.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Osoba.AutoEllipsis = True
        Me.lbl_Osoba.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Osoba.Location = New System.Drawing.Point(475, 94)
        Me.lbl_Osoba.Name = "lbl_Osoba"
        Me.lbl_Osoba.Size = New System.Drawing.Size(265, 31)
        Me.lbl_Osoba.TabIndex = 40
        Me.lbl_Osoba.Text = "x12345"
        Me.lbl_Osoba.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_10
        '
        Me.lbl_Stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_10.Location = New System.Drawing.Point(343, 94)
        Me.lbl_Stat_10.Name = "lbl_Stat_10"
        Me.lbl_Stat_10.Size = New System.Drawing.Size(131, 31)
        Me.lbl_Stat_10.TabIndex = 38
        Me.lbl_Stat_10.Text = "x Osoba:"
        Me.lbl_Stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_status
        '
        Me.lbl_status.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_status.AutoEllipsis = True
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.Location = New System.Drawing.Point(835, 126)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(156, 31)
        Me.lbl_status.TabIndex = 42
        Me.lbl_status.Text = "x ZATVORENO"
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_11
        '
        Me.lbl_Stat_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_11.Location = New System.Drawing.Point(741, 126)
        Me.lbl_Stat_11.Name = "lbl_Stat_11"
        Me.lbl_Stat_11.Size = New System.Drawing.Size(90, 31)
        Me.lbl_Stat_11.TabIndex = 41
        Me.lbl_Stat_11.Text = "x Status:"
        Me.lbl_Stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Manag_PONUDA_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.lbl_Stat_11)
        Me.Controls.Add(Me.lbl_Osoba_ID)
        Me.Controls.Add(Me.lbl_Osoba)
        Me.Controls.Add(Me.lbl_Stat_10)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lbl_Stat_7)
        Me.Controls.Add(Me.lbl_Count_POV_NAK)
        Me.Controls.Add(Me.lbl_Count_TOTAL)
        Me.Controls.Add(Me.lbl_Stat_9)
        Me.Controls.Add(Me.lbl_Stat_8)
        Me.Controls.Add(Me.lbl_Count_PDV)
        Me.Controls.Add(Me.lbl_Stat_6)
        Me.Controls.Add(Me.lbl_Count_OSNOVICA)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.lbl_Kupac_ID)
        Me.Controls.Add(Me.lbl_Ponudu_kreirao_ID)
        Me.Controls.Add(Me.lbl_Napomena)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Controls.Add(Me.lbl_Nadnevak)
        Me.Controls.Add(Me.lbl_Ponudu_kreirao)
        Me.Controls.Add(Me.lbl_Kupac)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.lbl_Broj_ponude)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_main)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_PONUDA_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_PONUDA_Item"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelMain.ResumeLayout(False)
        Me.Panel_Buttons_UpDown.ResumeLayout(False)
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
