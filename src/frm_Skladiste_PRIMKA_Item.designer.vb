Partial Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_PRIMKA_Item))
        Me.lbl_F_opt_2 = New System.Windows.Forms.Label
        Me.lbl_F_opt_1 = New System.Windows.Forms.Label
        Me.UltraGrid_Main = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.lbl_Stat_1 = New System.Windows.Forms.Label
        Me.lbl_broj = New System.Windows.Forms.Label
        Me.lbl_Stat_2 = New System.Windows.Forms.Label
        Me.lbl_dobavljac = New System.Windows.Forms.Label
        Me.lbl_Stat_7 = New System.Windows.Forms.Label
        Me.lbl_Stat_3 = New System.Windows.Forms.Label
        Me.lbl_Stat_8 = New System.Windows.Forms.Label
        Me.lbl_ukupno = New System.Windows.Forms.Label
        Me.lbl_Stat_4 = New System.Windows.Forms.Label
        Me.lbl_pdv = New System.Windows.Forms.Label
        Me.lbl_Stat_5 = New System.Windows.Forms.Label
        Me.lbl_napomena = New System.Windows.Forms.Label
        Me.lbl_Stat_6 = New System.Windows.Forms.Label
        Me.lbl_datum = New System.Windows.Forms.Label
        Me.lbl_datumKnjizenja = New System.Windows.Forms.Label
        Me.lbl_Count_TOTAL = New System.Windows.Forms.Label
        Me.lbl_main = New System.Windows.Forms.Label
        Me.lbl_Stat_9 = New System.Windows.Forms.Label
        Me.lbl_datumDospijeca = New System.Windows.Forms.Label
        Me.lbl_Stat_10 = New System.Windows.Forms.Label
        Me.lbl_sys_broj = New System.Windows.Forms.Label
        Me.lbl_dobavljac_id = New System.Windows.Forms.Label
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.lbl_Count_PDV = New System.Windows.Forms.Label
        Me.lbl_Stat_13 = New System.Windows.Forms.Label
        Me.lbl_Count_NETTO = New System.Windows.Forms.Label
        Me.lbl_Stat_12 = New System.Windows.Forms.Label
        Me.lbl_Stat_17 = New System.Windows.Forms.Label
        Me.lbl_netto = New System.Windows.Forms.Label
        Me.lbl_Count_Offset_NETTO = New System.Windows.Forms.Label
        Me.lbl_Count_Offset_PDV = New System.Windows.Forms.Label
        Me.lbl_Count_Offset_TOTAL = New System.Windows.Forms.Label
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.PanelMain2 = New System.Windows.Forms.Panel
        Me.lbl_Stat_27 = New System.Windows.Forms.Label
        Me.lbl_Count_Pov_Naknada = New System.Windows.Forms.Label
        Me.lbl_count_zaduzenje_MPC = New System.Windows.Forms.Label
        Me.lbl_Stat_25 = New System.Windows.Forms.Label
        Me.lbl_Stat_24 = New System.Windows.Forms.Label
        Me.lbl_count_zaduzenje_PDV = New System.Windows.Forms.Label
        Me.lbl_Stat_23 = New System.Windows.Forms.Label
        Me.lbl_count_zaduzenje_VPC = New System.Windows.Forms.Label
        Me.Panel_GridMain = New System.Windows.Forms.Panel
        Me.Panel_Buttons_UpDown = New System.Windows.Forms.Panel
        Me.UltraButton_page_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_page_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_PonistiPrimku = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_UpisStavke = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_KnjizenjePrimke = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_IzmjenaZaglavlja = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_BrisanjeStavke = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_IzmjenaStavke = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_DetaljiStavke = New Infragistics.Win.Misc.UltraButton
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel
        Me.UltraButton_Tisak_Naljepnica = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Prikaz = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Redoslijed = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Totals = New Infragistics.Win.Misc.UltraButton
        Me.lbl_Stat_22 = New System.Windows.Forms.Label
        Me.lbl_Stat_21 = New System.Windows.Forms.Label
        Me.lbl_Stat_20 = New System.Windows.Forms.Label
        Me.lbl_storno_broj = New System.Windows.Forms.Label
        Me.lbl_storno_sign = New System.Windows.Forms.Label
        Me.lbl_storno_sys_broj = New System.Windows.Forms.Label
        Me.lbl_ZPC_dokument = New System.Windows.Forms.Label
        Me.lbl_Stat_26 = New System.Windows.Forms.Label
        Me.lbl_status = New System.Windows.Forms.Label
        Me.lbl_Stat_28 = New System.Windows.Forms.Label
        Me.lbl_Stat_29 = New System.Windows.Forms.Label
        Me.lbl_Count_MARZA = New System.Windows.Forms.Label
        CType(Me.UltraGrid_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.PanelMain2.SuspendLayout()
        Me.Panel_GridMain.SuspendLayout()
        Me.Panel_Buttons_UpDown.SuspendLayout()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_F_opt_2
        '
        Me.lbl_F_opt_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_2.Location = New System.Drawing.Point(0, 694)
        Me.lbl_F_opt_2.Name = "lbl_F_opt_2"
        Me.lbl_F_opt_2.Size = New System.Drawing.Size(1002, 26)
        Me.lbl_F_opt_2.TabIndex = 35
        Me.lbl_F_opt_2.Text = "xxx F8 - Brisi   (slovo) - Trazi    ENTER - Pregled podataka    ESC - Izlaz"
        Me.lbl_F_opt_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_opt_1
        '
        Me.lbl_F_opt_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_opt_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_opt_1.Location = New System.Drawing.Point(0, 668)
        Me.lbl_F_opt_1.Name = "lbl_F_opt_1"
        Me.lbl_F_opt_1.Size = New System.Drawing.Size(1002, 26)
        Me.lbl_F_opt_1.TabIndex = 34
        Me.lbl_F_opt_1.Text = "xxx F2 - Redoslijed    f3 - Notmativ    F5 - upis artikla    F6 - izmjena " & _
            "podataka"
        Me.lbl_F_opt_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Appearance3.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.UltraGrid_Main.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Me.UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance = Appearance4
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance5.BackColor = System.Drawing.Color.Black
        UltraScrollBarLook1.Appearance = Appearance5
        Me.UltraGrid_Main.DisplayLayout.ScrollBarLook = UltraScrollBarLook1
        Me.UltraGrid_Main.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main.Name = "UltraGrid_Main"
        Me.UltraGrid_Main.Size = New System.Drawing.Size(914, 317)
        Me.UltraGrid_Main.TabIndex = 0
        Me.UltraGrid_Main.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(255, 63)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(123, 31)
        Me.lbl_Stat_1.TabIndex = 3
        Me.lbl_Stat_1.Text = "xBroj primke:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_broj
        '
        Me.lbl_broj.AutoEllipsis = True
        Me.lbl_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_broj.Location = New System.Drawing.Point(379, 63)
        Me.lbl_broj.Name = "lbl_broj"
        Me.lbl_broj.Size = New System.Drawing.Size(215, 31)
        Me.lbl_broj.TabIndex = 4
        Me.lbl_broj.Text = "xNCP66056443244"
        Me.lbl_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(595, 63)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(109, 31)
        Me.lbl_Stat_2.TabIndex = 5
        Me.lbl_Stat_2.Text = "xDobavljac:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dobavljac
        '
        Me.lbl_dobavljac.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dobavljac.AutoEllipsis = True
        Me.lbl_dobavljac.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dobavljac.Location = New System.Drawing.Point(705, 63)
        Me.lbl_dobavljac.Name = "lbl_dobavljac"
        Me.lbl_dobavljac.Size = New System.Drawing.Size(282, 31)
        Me.lbl_dobavljac.TabIndex = 6
        Me.lbl_dobavljac.Text = "Sample text"
        Me.lbl_dobavljac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(17, 191)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.Size = New System.Drawing.Size(106, 23)
        Me.lbl_Stat_7.TabIndex = 21
        Me.lbl_Stat_7.Text = "x Napomena:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(16, 95)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_3.TabIndex = 9
        Me.lbl_Stat_3.Text = "xDatum primke:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_8
        '
        Me.lbl_Stat_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_8.Location = New System.Drawing.Point(688, 323)
        Me.lbl_Stat_8.Name = "lbl_Stat_8"
        Me.lbl_Stat_8.Size = New System.Drawing.Size(70, 31)
        Me.lbl_Stat_8.TabIndex = 5
        Me.lbl_Stat_8.Text = "x Ukupno:"
        Me.lbl_Stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ukupno
        '
        Me.lbl_ukupno.AutoEllipsis = True
        Me.lbl_ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ukupno.Location = New System.Drawing.Point(505, 159)
        Me.lbl_ukupno.Name = "lbl_ukupno"
        Me.lbl_ukupno.Size = New System.Drawing.Size(131, 31)
        Me.lbl_ukupno.TabIndex = 20
        Me.lbl_ukupno.Text = "1888767982"
        Me.lbl_ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(394, 159)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Stat_4.TabIndex = 19
        Me.lbl_Stat_4.Text = "xIznos:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_pdv
        '
        Me.lbl_pdv.AutoEllipsis = True
        Me.lbl_pdv.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_pdv.Location = New System.Drawing.Point(505, 127)
        Me.lbl_pdv.Name = "lbl_pdv"
        Me.lbl_pdv.Size = New System.Drawing.Size(131, 31)
        Me.lbl_pdv.TabIndex = 16
        Me.lbl_pdv.Text = "1234567890"
        Me.lbl_pdv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(394, 127)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Stat_5.TabIndex = 15
        Me.lbl_Stat_5.Text = "x PDV:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_napomena.AutoEllipsis = True
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_napomena.Location = New System.Drawing.Point(124, 191)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Size = New System.Drawing.Size(648, 23)
        Me.lbl_napomena.TabIndex = 22
        Me.lbl_napomena.Text = "623456789052345678901234567890"
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_6
        '
        Me.lbl_Stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_6.Location = New System.Drawing.Point(16, 127)
        Me.lbl_Stat_6.Name = "lbl_Stat_6"
        Me.lbl_Stat_6.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_6.TabIndex = 13
        Me.lbl_Stat_6.Text = "xDatum knjizenja:"
        Me.lbl_Stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_datum
        '
        Me.lbl_datum.AutoEllipsis = True
        Me.lbl_datum.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datum.Location = New System.Drawing.Point(184, 95)
        Me.lbl_datum.Name = "lbl_datum"
        Me.lbl_datum.Size = New System.Drawing.Size(209, 31)
        Me.lbl_datum.TabIndex = 10
        Me.lbl_datum.Text = "x 12.12. 2009"
        Me.lbl_datum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_datumKnjizenja
        '
        Me.lbl_datumKnjizenja.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datumKnjizenja.Location = New System.Drawing.Point(184, 127)
        Me.lbl_datumKnjizenja.Name = "lbl_datumKnjizenja"
        Me.lbl_datumKnjizenja.Size = New System.Drawing.Size(209, 31)
        Me.lbl_datumKnjizenja.TabIndex = 14
        Me.lbl_datumKnjizenja.Text = "x 12.12. 2009 23:45"
        Me.lbl_datumKnjizenja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_TOTAL
        '
        Me.lbl_Count_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_TOTAL.AutoEllipsis = True
        Me.lbl_Count_TOTAL.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lbl_Count_TOTAL.Location = New System.Drawing.Point(759, 323)
        Me.lbl_Count_TOTAL.Name = "lbl_Count_TOTAL"
        Me.lbl_Count_TOTAL.Size = New System.Drawing.Size(168, 31)
        Me.lbl_Count_TOTAL.TabIndex = 6
        Me.lbl_Count_TOTAL.Text = "34.542.234,56"
        Me.lbl_Count_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(11, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(979, 51)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x UNOS NOVE PRIMKE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Stat_9
        '
        Me.lbl_Stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_9.Location = New System.Drawing.Point(16, 159)
        Me.lbl_Stat_9.Name = "lbl_Stat_9"
        Me.lbl_Stat_9.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_9.TabIndex = 17
        Me.lbl_Stat_9.Text = "xDatum dospijeca:"
        Me.lbl_Stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_datumDospijeca
        '
        Me.lbl_datumDospijeca.AutoEllipsis = True
        Me.lbl_datumDospijeca.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_datumDospijeca.Location = New System.Drawing.Point(184, 159)
        Me.lbl_datumDospijeca.Name = "lbl_datumDospijeca"
        Me.lbl_datumDospijeca.Size = New System.Drawing.Size(209, 31)
        Me.lbl_datumDospijeca.TabIndex = 18
        Me.lbl_datumDospijeca.Text = "x 12.12. 2009"
        Me.lbl_datumDospijeca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_10
        '
        Me.lbl_Stat_10.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_10.Location = New System.Drawing.Point(16, 63)
        Me.lbl_Stat_10.Name = "lbl_Stat_10"
        Me.lbl_Stat_10.Size = New System.Drawing.Size(147, 31)
        Me.lbl_Stat_10.TabIndex = 1
        Me.lbl_Stat_10.Text = "x Sistemski broj:"
        Me.lbl_Stat_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_sys_broj
        '
        Me.lbl_sys_broj.AutoEllipsis = True
        Me.lbl_sys_broj.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sys_broj.Location = New System.Drawing.Point(164, 63)
        Me.lbl_sys_broj.Name = "lbl_sys_broj"
        Me.lbl_sys_broj.Size = New System.Drawing.Size(90, 31)
        Me.lbl_sys_broj.TabIndex = 2
        Me.lbl_sys_broj.Text = "x12345"
        Me.lbl_sys_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_dobavljac_id
        '
        Me.lbl_dobavljac_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dobavljac_id.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_dobavljac_id.ForeColor = System.Drawing.Color.White
        Me.lbl_dobavljac_id.Location = New System.Drawing.Point(988, 63)
        Me.lbl_dobavljac_id.Name = "lbl_dobavljac_id"
        Me.lbl_dobavljac_id.Size = New System.Drawing.Size(16, 31)
        Me.lbl_dobavljac_id.TabIndex = 8
        Me.lbl_dobavljac_id.Text = "1234"
        Me.lbl_dobavljac_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_dobavljac_id.Visible = False
        '
        'UltraCalendarInfo1
        '
        '
        '
        '
        Me.UltraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me
        '
        '
        '
        Me.UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
        Me.UltraCalendarInfo1.MaxAlternateSelectedDays = 0
        Me.UltraCalendarInfo1.MaxSelectedDays = 1
        '
        'lbl_Count_PDV
        '
        Me.lbl_Count_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_PDV.AutoEllipsis = True
        Me.lbl_Count_PDV.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lbl_Count_PDV.Location = New System.Drawing.Point(560, 323)
        Me.lbl_Count_PDV.Name = "lbl_Count_PDV"
        Me.lbl_Count_PDV.Size = New System.Drawing.Size(127, 31)
        Me.lbl_Count_PDV.TabIndex = 4
        Me.lbl_Count_PDV.Text = "4.512.234,56"
        Me.lbl_Count_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_13
        '
        Me.lbl_Stat_13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_13.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_13.Location = New System.Drawing.Point(505, 323)
        Me.lbl_Stat_13.Name = "lbl_Stat_13"
        Me.lbl_Stat_13.Size = New System.Drawing.Size(54, 31)
        Me.lbl_Stat_13.TabIndex = 3
        Me.lbl_Stat_13.Text = "x PDV:"
        Me.lbl_Stat_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_NETTO
        '
        Me.lbl_Count_NETTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_NETTO.AutoEllipsis = True
        Me.lbl_Count_NETTO.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lbl_Count_NETTO.Location = New System.Drawing.Point(372, 323)
        Me.lbl_Count_NETTO.Name = "lbl_Count_NETTO"
        Me.lbl_Count_NETTO.Size = New System.Drawing.Size(132, 31)
        Me.lbl_Count_NETTO.TabIndex = 2
        Me.lbl_Count_NETTO.Text = "35.512.234,56"
        Me.lbl_Count_NETTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_12
        '
        Me.lbl_Stat_12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_12.Location = New System.Drawing.Point(293, 323)
        Me.lbl_Stat_12.Name = "lbl_Stat_12"
        Me.lbl_Stat_12.Size = New System.Drawing.Size(78, 31)
        Me.lbl_Stat_12.TabIndex = 1
        Me.lbl_Stat_12.Text = "x Osnovica:"
        Me.lbl_Stat_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_17
        '
        Me.lbl_Stat_17.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_17.Location = New System.Drawing.Point(394, 95)
        Me.lbl_Stat_17.Name = "lbl_Stat_17"
        Me.lbl_Stat_17.Size = New System.Drawing.Size(110, 31)
        Me.lbl_Stat_17.TabIndex = 11
        Me.lbl_Stat_17.Text = "x Osnovica:"
        Me.lbl_Stat_17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_netto
        '
        Me.lbl_netto.AutoEllipsis = True
        Me.lbl_netto.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_netto.Location = New System.Drawing.Point(505, 95)
        Me.lbl_netto.Name = "lbl_netto"
        Me.lbl_netto.Size = New System.Drawing.Size(131, 31)
        Me.lbl_netto.TabIndex = 12
        Me.lbl_netto.Text = "1234567890"
        Me.lbl_netto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Offset_NETTO
        '
        Me.lbl_Count_Offset_NETTO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Offset_NETTO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Offset_NETTO.ForeColor = System.Drawing.Color.Red
        Me.lbl_Count_Offset_NETTO.Location = New System.Drawing.Point(375, 355)
        Me.lbl_Count_Offset_NETTO.Name = "lbl_Count_Offset_NETTO"
        Me.lbl_Count_Offset_NETTO.Size = New System.Drawing.Size(129, 20)
        Me.lbl_Count_Offset_NETTO.TabIndex = 7
        Me.lbl_Count_Offset_NETTO.Text = "x 12.567,45"
        Me.lbl_Count_Offset_NETTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_Offset_PDV
        '
        Me.lbl_Count_Offset_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Offset_PDV.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Offset_PDV.ForeColor = System.Drawing.Color.Red
        Me.lbl_Count_Offset_PDV.Location = New System.Drawing.Point(563, 355)
        Me.lbl_Count_Offset_PDV.Name = "lbl_Count_Offset_PDV"
        Me.lbl_Count_Offset_PDV.Size = New System.Drawing.Size(124, 20)
        Me.lbl_Count_Offset_PDV.TabIndex = 8
        Me.lbl_Count_Offset_PDV.Text = "x 12.567,45"
        Me.lbl_Count_Offset_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Count_Offset_TOTAL
        '
        Me.lbl_Count_Offset_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Offset_TOTAL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Offset_TOTAL.ForeColor = System.Drawing.Color.Red
        Me.lbl_Count_Offset_TOTAL.Location = New System.Drawing.Point(762, 355)
        Me.lbl_Count_Offset_TOTAL.Name = "lbl_Count_Offset_TOTAL"
        Me.lbl_Count_Offset_TOTAL.Size = New System.Drawing.Size(160, 20)
        Me.lbl_Count_Offset_TOTAL.TabIndex = 9
        Me.lbl_Count_Offset_TOTAL.Text = "x 12.567,45"
        Me.lbl_Count_Offset_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.Controls.Add(Me.PanelMain2)
        Me.PanelMain.Location = New System.Drawing.Point(0, 217)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1000, 449)
        Me.PanelMain.TabIndex = 33
        '
        'PanelMain2
        '
        Me.PanelMain2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_29)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_MARZA)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_27)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Pov_Naknada)
        Me.PanelMain2.Controls.Add(Me.lbl_count_zaduzenje_MPC)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_25)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_24)
        Me.PanelMain2.Controls.Add(Me.lbl_count_zaduzenje_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_23)
        Me.PanelMain2.Controls.Add(Me.lbl_count_zaduzenje_VPC)
        Me.PanelMain2.Controls.Add(Me.Panel_GridMain)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_TOTAL)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_8)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_13)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Stat_12)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Offset_TOTAL)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_NETTO)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Offset_PDV)
        Me.PanelMain2.Controls.Add(Me.lbl_Count_Offset_NETTO)
        Me.PanelMain2.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain2.Name = "PanelMain2"
        Me.PanelMain2.Size = New System.Drawing.Size(1000, 417)
        Me.PanelMain2.TabIndex = 0
        '
        'lbl_Stat_27
        '
        Me.lbl_Stat_27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_27.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_27.Location = New System.Drawing.Point(1, 389)
        Me.lbl_Stat_27.Name = "lbl_Stat_27"
        Me.lbl_Stat_27.Size = New System.Drawing.Size(120, 22)
        Me.lbl_Stat_27.TabIndex = 16
        Me.lbl_Stat_27.Text = "x Uk.pov.naknada:"
        Me.lbl_Stat_27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_Pov_Naknada
        '
        Me.lbl_Count_Pov_Naknada.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_Pov_Naknada.AutoEllipsis = True
        Me.lbl_Count_Pov_Naknada.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_Pov_Naknada.Location = New System.Drawing.Point(122, 389)
        Me.lbl_Count_Pov_Naknada.Name = "lbl_Count_Pov_Naknada"
        Me.lbl_Count_Pov_Naknada.Size = New System.Drawing.Size(95, 22)
        Me.lbl_Count_Pov_Naknada.TabIndex = 17
        Me.lbl_Count_Pov_Naknada.Text = "4.512.234,56"
        Me.lbl_Count_Pov_Naknada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_count_zaduzenje_MPC
        '
        Me.lbl_count_zaduzenje_MPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_zaduzenje_MPC.AutoEllipsis = True
        Me.lbl_count_zaduzenje_MPC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_zaduzenje_MPC.Location = New System.Drawing.Point(849, 389)
        Me.lbl_count_zaduzenje_MPC.Name = "lbl_count_zaduzenje_MPC"
        Me.lbl_count_zaduzenje_MPC.Size = New System.Drawing.Size(122, 22)
        Me.lbl_count_zaduzenje_MPC.TabIndex = 15
        Me.lbl_count_zaduzenje_MPC.Text = "34.542.234,56"
        Me.lbl_count_zaduzenje_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_25
        '
        Me.lbl_Stat_25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_25.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_25.Location = New System.Drawing.Point(710, 389)
        Me.lbl_Stat_25.Name = "lbl_Stat_25"
        Me.lbl_Stat_25.Size = New System.Drawing.Size(138, 22)
        Me.lbl_Stat_25.TabIndex = 14
        Me.lbl_Stat_25.Text = "x Zaduzenje Ukupno:"
        Me.lbl_Stat_25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_24
        '
        Me.lbl_Stat_24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_24.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_24.Location = New System.Drawing.Point(476, 389)
        Me.lbl_Stat_24.Name = "lbl_Stat_24"
        Me.lbl_Stat_24.Size = New System.Drawing.Size(120, 22)
        Me.lbl_Stat_24.TabIndex = 12
        Me.lbl_Stat_24.Text = "x Zaduzenje PDV:"
        Me.lbl_Stat_24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_count_zaduzenje_PDV
        '
        Me.lbl_count_zaduzenje_PDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_count_zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_zaduzenje_PDV.Location = New System.Drawing.Point(597, 389)
        Me.lbl_count_zaduzenje_PDV.Name = "lbl_count_zaduzenje_PDV"
        Me.lbl_count_zaduzenje_PDV.Size = New System.Drawing.Size(112, 22)
        Me.lbl_count_zaduzenje_PDV.TabIndex = 13
        Me.lbl_count_zaduzenje_PDV.Text = "4.512.234,56"
        Me.lbl_count_zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_23
        '
        Me.lbl_Stat_23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_23.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_23.Location = New System.Drawing.Point(218, 389)
        Me.lbl_Stat_23.Name = "lbl_Stat_23"
        Me.lbl_Stat_23.Size = New System.Drawing.Size(144, 22)
        Me.lbl_Stat_23.TabIndex = 10
        Me.lbl_Stat_23.Text = "x Zaduzenje Osnovica:"
        Me.lbl_Stat_23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_count_zaduzenje_VPC
        '
        Me.lbl_count_zaduzenje_VPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_zaduzenje_VPC.AutoEllipsis = True
        Me.lbl_count_zaduzenje_VPC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_zaduzenje_VPC.Location = New System.Drawing.Point(363, 389)
        Me.lbl_count_zaduzenje_VPC.Name = "lbl_count_zaduzenje_VPC"
        Me.lbl_count_zaduzenje_VPC.Size = New System.Drawing.Size(112, 22)
        Me.lbl_count_zaduzenje_VPC.TabIndex = 11
        Me.lbl_count_zaduzenje_VPC.Text = "35.512.234,56"
        Me.lbl_count_zaduzenje_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Panel_GridMain.Size = New System.Drawing.Size(1000, 320)
        Me.Panel_GridMain.TabIndex = 0
        '
        'Panel_Buttons_UpDown
        '
        Me.Panel_Buttons_UpDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_page_down)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_up)
        Me.Panel_Buttons_UpDown.Controls.Add(Me.UltraButton_down)
        Me.Panel_Buttons_UpDown.Location = New System.Drawing.Point(919, 0)
        Me.Panel_Buttons_UpDown.Name = "Panel_Buttons_UpDown"
        Me.Panel_Buttons_UpDown.Size = New System.Drawing.Size(80, 317)
        Me.Panel_Buttons_UpDown.TabIndex = 1
        '
        'UltraButton_page_up
        '
        Me.UltraButton_page_up.AcceptsFocus = False
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.Gray
        Appearance6.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_up.Appearance = Appearance6
        Me.UltraButton_page_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_up.Location = New System.Drawing.Point(1, 3)
        Me.UltraButton_page_up.Name = "UltraButton_page_up"
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_up.PressedAppearance = Appearance7
        Me.UltraButton_page_up.ShowOutline = False
        Me.UltraButton_page_up.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_page_up.TabIndex = 0
        Me.UltraButton_page_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_page_down
        '
        Me.UltraButton_page_down.AcceptsFocus = False
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Gray
        Appearance8.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_page_down.Appearance = Appearance8
        Me.UltraButton_page_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_page_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_page_down.Location = New System.Drawing.Point(1, 221)
        Me.UltraButton_page_down.Name = "UltraButton_page_down"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_page_down.PressedAppearance = Appearance9
        Me.UltraButton_page_down.ShowOutline = False
        Me.UltraButton_page_down.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_page_down.TabIndex = 3
        Me.UltraButton_page_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Gray
        Appearance10.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance10
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(1, 76)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance11
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_up.TabIndex = 1
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Gray
        Appearance12.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance12
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(1, 149)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance13
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(74, 68)
        Me.UltraButton_down.TabIndex = 2
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_PonistiPrimku
        '
        Me.UltraButton_PonistiPrimku.AcceptsFocus = False
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PonistiPrimku.Appearance = Appearance14
        Me.UltraButton_PonistiPrimku.Location = New System.Drawing.Point(151, 3)
        Me.UltraButton_PonistiPrimku.Name = "UltraButton_PonistiPrimku"
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PonistiPrimku.PressedAppearance = Appearance15
        Me.UltraButton_PonistiPrimku.Size = New System.Drawing.Size(79, 72)
        Me.UltraButton_PonistiPrimku.TabIndex = 0
        Me.UltraButton_PonistiPrimku.Text = "xPonisti primku"
        Me.UltraButton_PonistiPrimku.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_UpisStavke
        '
        Me.UltraButton_UpisStavke.AcceptsFocus = False
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisStavke.Appearance = Appearance16
        Me.UltraButton_UpisStavke.Location = New System.Drawing.Point(473, 3)
        Me.UltraButton_UpisStavke.Name = "UltraButton_UpisStavke"
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_UpisStavke.PressedAppearance = Appearance17
        Me.UltraButton_UpisStavke.Size = New System.Drawing.Size(69, 72)
        Me.UltraButton_UpisStavke.TabIndex = 4
        Me.UltraButton_UpisStavke.Text = "xUpis stavke"
        Me.UltraButton_UpisStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_KnjizenjePrimke
        '
        Me.UltraButton_KnjizenjePrimke.AcceptsFocus = False
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KnjizenjePrimke.Appearance = Appearance18
        Me.UltraButton_KnjizenjePrimke.Location = New System.Drawing.Point(238, 3)
        Me.UltraButton_KnjizenjePrimke.Name = "UltraButton_KnjizenjePrimke"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KnjizenjePrimke.PressedAppearance = Appearance19
        Me.UltraButton_KnjizenjePrimke.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_KnjizenjePrimke.TabIndex = 1
        Me.UltraButton_KnjizenjePrimke.Text = "xKnjizenje primke"
        Me.UltraButton_KnjizenjePrimke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_IzmjenaZaglavlja
        '
        Me.UltraButton_IzmjenaZaglavlja.AcceptsFocus = False
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaZaglavlja.Appearance = Appearance20
        Me.UltraButton_IzmjenaZaglavlja.Font = New System.Drawing.Font("Tahoma", 13.25!)
        Me.UltraButton_IzmjenaZaglavlja.Location = New System.Drawing.Point(628, 3)
        Me.UltraButton_IzmjenaZaglavlja.Name = "UltraButton_IzmjenaZaglavlja"
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaZaglavlja.PressedAppearance = Appearance21
        Me.UltraButton_IzmjenaZaglavlja.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_IzmjenaZaglavlja.StyleLibraryName = "70; 72"
        Me.UltraButton_IzmjenaZaglavlja.TabIndex = 6
        Me.UltraButton_IzmjenaZaglavlja.Text = "xIzmjena zaglavlja"
        Me.UltraButton_IzmjenaZaglavlja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_BrisanjeStavke
        '
        Me.UltraButton_BrisanjeStavke.AcceptsFocus = False
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BrisanjeStavke.Appearance = Appearance22
        Me.UltraButton_BrisanjeStavke.Location = New System.Drawing.Point(316, 3)
        Me.UltraButton_BrisanjeStavke.Name = "UltraButton_BrisanjeStavke"
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_BrisanjeStavke.PressedAppearance = Appearance23
        Me.UltraButton_BrisanjeStavke.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_BrisanjeStavke.TabIndex = 2
        Me.UltraButton_BrisanjeStavke.Text = "xBrisi stavku"
        Me.UltraButton_BrisanjeStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_IzmjenaStavke
        '
        Me.UltraButton_IzmjenaStavke.AcceptsFocus = False
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaStavke.Appearance = Appearance24
        Me.UltraButton_IzmjenaStavke.Location = New System.Drawing.Point(394, 3)
        Me.UltraButton_IzmjenaStavke.Name = "UltraButton_IzmjenaStavke"
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_IzmjenaStavke.PressedAppearance = Appearance25
        Me.UltraButton_IzmjenaStavke.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_IzmjenaStavke.TabIndex = 3
        Me.UltraButton_IzmjenaStavke.Text = "xIzmjena stavke"
        Me.UltraButton_IzmjenaStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Me.UltraButton_Tisak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.Appearance = Appearance26
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(832, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak.PressedAppearance = Appearance27
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_Tisak.TabIndex = 9
        Me.UltraButton_Tisak.Text = "xTisak"
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.ForeColor = System.Drawing.Color.White
        Appearance28.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance28
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(906, 3)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance29
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(69, 72)
        Me.UltraButton_Cancel.TabIndex = 10
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_DetaljiStavke
        '
        Me.UltraButton_DetaljiStavke.AcceptsFocus = False
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DetaljiStavke.Appearance = Appearance30
        Me.UltraButton_DetaljiStavke.Location = New System.Drawing.Point(550, 3)
        Me.UltraButton_DetaljiStavke.Name = "UltraButton_DetaljiStavke"
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DetaljiStavke.PressedAppearance = Appearance31
        Me.UltraButton_DetaljiStavke.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_DetaljiStavke.TabIndex = 5
        Me.UltraButton_DetaljiStavke.Text = "xDetalji stavke"
        Me.UltraButton_DetaljiStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak_Naljepnica)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Prikaz)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Redoslijed)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Totals)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_PonistiPrimku)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_DetaljiStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_KnjizenjePrimke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_BrisanjeStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_IzmjenaZaglavlja)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_UpisStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_IzmjenaStavke)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(10, 637)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(980, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 0
        '
        'UltraButton_Tisak_Naljepnica
        '
        Me.UltraButton_Tisak_Naljepnica.AcceptsFocus = False
        Me.UltraButton_Tisak_Naljepnica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak_Naljepnica.Appearance = Appearance32
        Me.UltraButton_Tisak_Naljepnica.Location = New System.Drawing.Point(756, 3)
        Me.UltraButton_Tisak_Naljepnica.Name = "UltraButton_Tisak_Naljepnica"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tisak_Naljepnica.PressedAppearance = Appearance33
        Me.UltraButton_Tisak_Naljepnica.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_Tisak_Naljepnica.TabIndex = 90
        Me.UltraButton_Tisak_Naljepnica.Text = "xTisak naljepnica"
        Me.UltraButton_Tisak_Naljepnica.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Prikaz
        '
        Me.UltraButton_Prikaz.AcceptsFocus = False
        Me.UltraButton_Prikaz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.Appearance = Appearance34
        Me.UltraButton_Prikaz.Location = New System.Drawing.Point(52, 3)
        Me.UltraButton_Prikaz.Name = "UltraButton_Prikaz"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prikaz.PressedAppearance = Appearance35
        Me.UltraButton_Prikaz.Size = New System.Drawing.Size(71, 72)
        Me.UltraButton_Prikaz.TabIndex = 8
        Me.UltraButton_Prikaz.Text = "xPrikaz"
        Me.UltraButton_Prikaz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Redoslijed
        '
        Me.UltraButton_Redoslijed.AcceptsFocus = False
        Me.UltraButton_Redoslijed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.Appearance = Appearance36
        Me.UltraButton_Redoslijed.Location = New System.Drawing.Point(-17, 3)
        Me.UltraButton_Redoslijed.Name = "UltraButton_Redoslijed"
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Redoslijed.PressedAppearance = Appearance37
        Me.UltraButton_Redoslijed.Size = New System.Drawing.Size(65, 72)
        Me.UltraButton_Redoslijed.TabIndex = 89
        Me.UltraButton_Redoslijed.Text = "xRedoslijed"
        Me.UltraButton_Redoslijed.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Totals
        '
        Me.UltraButton_Totals.AcceptsFocus = False
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Totals.Appearance = Appearance38
        Me.UltraButton_Totals.Location = New System.Drawing.Point(705, 3)
        Me.UltraButton_Totals.Name = "UltraButton_Totals"
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Totals.PressedAppearance = Appearance39
        Me.UltraButton_Totals.Size = New System.Drawing.Size(70, 72)
        Me.UltraButton_Totals.TabIndex = 7
        Me.UltraButton_Totals.Text = "xUk. vrijednosti"
        Me.UltraButton_Totals.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat_22
        '
        Me.lbl_Stat_22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_22.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_22.Location = New System.Drawing.Point(640, 140)
        Me.lbl_Stat_22.Name = "lbl_Stat_22"
        Me.lbl_Stat_22.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_22.TabIndex = 27
        Me.lbl_Stat_22.Text = "x Storno broj:"
        Me.lbl_Stat_22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_21
        '
        Me.lbl_Stat_21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_21.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_21.Location = New System.Drawing.Point(640, 119)
        Me.lbl_Stat_21.Name = "lbl_Stat_21"
        Me.lbl_Stat_21.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_21.TabIndex = 25
        Me.lbl_Stat_21.Text = "x Storno sist. broj:"
        Me.lbl_Stat_21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_20
        '
        Me.lbl_Stat_20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_20.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_20.Location = New System.Drawing.Point(640, 98)
        Me.lbl_Stat_20.Name = "lbl_Stat_20"
        Me.lbl_Stat_20.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_20.TabIndex = 23
        Me.lbl_Stat_20.Text = "x Storno oznaka:"
        Me.lbl_Stat_20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_storno_broj
        '
        Me.lbl_storno_broj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_storno_broj.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_storno_broj.Location = New System.Drawing.Point(757, 140)
        Me.lbl_storno_broj.Name = "lbl_storno_broj"
        Me.lbl_storno_broj.Size = New System.Drawing.Size(140, 20)
        Me.lbl_storno_broj.TabIndex = 28
        Me.lbl_storno_broj.Text = "123456789"
        Me.lbl_storno_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_storno_sign
        '
        Me.lbl_storno_sign.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_storno_sign.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_storno_sign.Location = New System.Drawing.Point(757, 98)
        Me.lbl_storno_sign.Name = "lbl_storno_sign"
        Me.lbl_storno_sign.Size = New System.Drawing.Size(140, 20)
        Me.lbl_storno_sign.TabIndex = 24
        Me.lbl_storno_sign.Text = "X S"
        Me.lbl_storno_sign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_storno_sys_broj
        '
        Me.lbl_storno_sys_broj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_storno_sys_broj.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_storno_sys_broj.Location = New System.Drawing.Point(757, 119)
        Me.lbl_storno_sys_broj.Name = "lbl_storno_sys_broj"
        Me.lbl_storno_sys_broj.Size = New System.Drawing.Size(140, 20)
        Me.lbl_storno_sys_broj.TabIndex = 26
        Me.lbl_storno_sys_broj.Text = "123456789"
        Me.lbl_storno_sys_broj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ZPC_dokument
        '
        Me.lbl_ZPC_dokument.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ZPC_dokument.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_ZPC_dokument.Location = New System.Drawing.Point(757, 165)
        Me.lbl_ZPC_dokument.Name = "lbl_ZPC_dokument"
        Me.lbl_ZPC_dokument.Size = New System.Drawing.Size(140, 20)
        Me.lbl_ZPC_dokument.TabIndex = 37
        Me.lbl_ZPC_dokument.Text = "123456789"
        Me.lbl_ZPC_dokument.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_26
        '
        Me.lbl_Stat_26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_26.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_26.Location = New System.Drawing.Point(640, 165)
        Me.lbl_Stat_26.Name = "lbl_Stat_26"
        Me.lbl_Stat_26.Size = New System.Drawing.Size(116, 20)
        Me.lbl_Stat_26.TabIndex = 36
        Me.lbl_Stat_26.Text = "x ZPC dokument:"
        Me.lbl_Stat_26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_status
        '
        Me.lbl_status.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_status.Location = New System.Drawing.Point(874, 191)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(38, 20)
        Me.lbl_status.TabIndex = 39
        Me.lbl_status.Text = "x DA"
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_28
        '
        Me.lbl_Stat_28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_28.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_28.Location = New System.Drawing.Point(799, 191)
        Me.lbl_Stat_28.Name = "lbl_Stat_28"
        Me.lbl_Stat_28.Size = New System.Drawing.Size(74, 20)
        Me.lbl_Stat_28.TabIndex = 38
        Me.lbl_Stat_28.Text = "x Status:"
        Me.lbl_Stat_28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Stat_29
        '
        Me.lbl_Stat_29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_29.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_29.Location = New System.Drawing.Point(38, 323)
        Me.lbl_Stat_29.Name = "lbl_Stat_29"
        Me.lbl_Stat_29.Size = New System.Drawing.Size(94, 31)
        Me.lbl_Stat_29.TabIndex = 18
        Me.lbl_Stat_29.Text = "x Uk.Marza:"
        Me.lbl_Stat_29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Count_MARZA
        '
        Me.lbl_Count_MARZA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Count_MARZA.AutoEllipsis = True
        Me.lbl_Count_MARZA.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Count_MARZA.Location = New System.Drawing.Point(133, 323)
        Me.lbl_Count_MARZA.Name = "lbl_Count_MARZA"
        Me.lbl_Count_MARZA.Size = New System.Drawing.Size(159, 31)
        Me.lbl_Count_MARZA.TabIndex = 19
        Me.lbl_Count_MARZA.Text = "4.512.234,56"
        Me.lbl_Count_MARZA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Skladiste_PRIMKA_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.lbl_Stat_28)
        Me.Controls.Add(Me.lbl_ZPC_dokument)
        Me.Controls.Add(Me.lbl_Stat_26)
        Me.Controls.Add(Me.lbl_storno_sys_broj)
        Me.Controls.Add(Me.lbl_storno_sign)
        Me.Controls.Add(Me.lbl_storno_broj)
        Me.Controls.Add(Me.lbl_Stat_20)
        Me.Controls.Add(Me.lbl_Stat_21)
        Me.Controls.Add(Me.lbl_Stat_22)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lbl_Stat_17)
        Me.Controls.Add(Me.lbl_netto)
        Me.Controls.Add(Me.lbl_sys_broj)
        Me.Controls.Add(Me.lbl_Stat_10)
        Me.Controls.Add(Me.lbl_datumDospijeca)
        Me.Controls.Add(Me.lbl_Stat_9)
        Me.Controls.Add(Me.lbl_F_opt_2)
        Me.Controls.Add(Me.lbl_dobavljac_id)
        Me.Controls.Add(Me.lbl_F_opt_1)
        Me.Controls.Add(Me.lbl_datum)
        Me.Controls.Add(Me.lbl_Stat_6)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Controls.Add(Me.lbl_pdv)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_broj)
        Me.Controls.Add(Me.lbl_ukupno)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.lbl_dobavljac)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.lbl_napomena)
        Me.Controls.Add(Me.lbl_datumKnjizenja)
        Me.Controls.Add(Me.lbl_Stat_7)
        Me.Controls.Add(Me.PanelMain)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_PRIMKA_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_PRIMKA_Item"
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
