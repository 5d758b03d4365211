Partial Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_id_pk")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_racun_id_fk")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_artikal_id_fk")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_gpdv_id_fk")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_sifra_barcode")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_sifra")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_barcode")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_naziv")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_description")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_jmj")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("gpdv_postotak")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("gpdv_name")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_popust")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_cijena_bez_popusta")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_cijena")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_pov_naknada")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_kolicina")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_iznos_bez_popusta")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_tot_pov_naknada")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_pdv")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("rs_iznos")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_kpd_sifra", 0)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ar_description", 1)
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("gpdv_type", 2)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("gpdv_text_porezne_obveze", 3)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl_DJELATNIK_TOUCH))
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
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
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
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGrid_Main_2 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btn_menu_LIST_UP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_LIST_DOWN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_KOL_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_KOL_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_SPLITTER_DOWN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_SPLITTER_UP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_SIFRA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_KOL = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_BRISI_SVE_STAVKE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_DODAJ_ARTIKAL = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_BRISI_STAVKU = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_IZBORNIK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_POVRATAK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_ZAKLJUCAK_OPCIJE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_ZAKLJUCAK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_LADICA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_AKCIJE = New Infragistics.Win.Misc.UltraButton()
        Me.panel_back_1 = New Infragistics.Win.Misc.UltraPanel()
        Me.panel_back_2 = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_nefiskal_eracuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_napojnice_info = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel_Main = New Infragistics.Win.Misc.UltraPanel()
        Me.panel_MAIN_TOUCH_ARTIKLI = New System.Windows.Forms.Panel()
        Me.panel_SUB_ARTIKLI = New System.Windows.Forms.Panel()
        Me.panel_SUB_TOUCH_GRUPE = New System.Windows.Forms.Panel()
        Me.UltraPanel_Grid = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraPanel_Buttons_Vetrical = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraGrid_Main_1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lbl_napomena = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_licence_expire = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_popust = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel_Iznos = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_VPC_total = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_vpc_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pred_racun = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pov_nak = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pov_nak_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_PDV_total = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Price_BezPopusta = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_discount = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pdv_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_iznos_bez_popusta_static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_discount_stat = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_TotalPrice = New Infragistics.Win.Misc.UltraLabel()
        Me.panel_main_1 = New Infragistics.Win.Misc.UltraPanel()
        Me.btn_main_CUSTOM_4 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_CUSTOM_3 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_CUSTOM_1 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_main_CUSTOM_2 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_menu_AKCIJE_STAVKE = New Infragistics.Win.Misc.UltraButton()
        Me.panel_main_2 = New Infragistics.Win.Misc.UltraPanel()
        Me.btn_main_KALKULATOR = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_nefiskal_racuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel_DjelatnikVrijeme = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_Time = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_date = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Djel_Static = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_djelatnik = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ObjektName = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ObjektType = New Infragistics.Win.Misc.UltraLabel()
        Me.picbox_logo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lbl_nap_posl_prostor_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_uredaj_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_bottom_right_1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_bottom_right_2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_certifikat_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_fiskalizacija_settings = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.UltraGrid_Main_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_back_1.ClientArea.SuspendLayout()
        Me.panel_back_1.SuspendLayout()
        Me.panel_back_2.ClientArea.SuspendLayout()
        Me.panel_back_2.SuspendLayout()
        Me.Panel_Main.ClientArea.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.panel_MAIN_TOUCH_ARTIKLI.SuspendLayout()
        Me.UltraPanel_Grid.ClientArea.SuspendLayout()
        Me.UltraPanel_Grid.SuspendLayout()
        Me.UltraPanel_Buttons_Vetrical.ClientArea.SuspendLayout()
        Me.UltraPanel_Buttons_Vetrical.SuspendLayout()
        CType(Me.UltraGrid_Main_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Iznos.ClientArea.SuspendLayout()
        Me.Panel_Iznos.SuspendLayout()
        Me.panel_main_1.ClientArea.SuspendLayout()
        Me.panel_main_1.SuspendLayout()
        Me.panel_main_2.ClientArea.SuspendLayout()
        Me.panel_main_2.SuspendLayout()
        Me.Panel_DjelatnikVrijeme.ClientArea.SuspendLayout()
        Me.Panel_DjelatnikVrijeme.SuspendLayout()
        Me.SuspendLayout()
        'UltraGrid_Main_2
        Appearance1.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main_2.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid_Main_2.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 22
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 18
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 29
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 27
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 31
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(88, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.Width = 31
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(88, 0)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.Width = 31
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(432, 0)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 12
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.Width = 31
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 4
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(492, 0)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 24
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.Width = 31
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 18
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn10.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(59, 0)
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn10.Width = 31
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 28
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn12.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn12.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(89, 0)
        UltraGridColumn12.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn12.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn12.Width = 31
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.RowLayoutColumnInfo.OriginX = 19
        UltraGridColumn13.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn13.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(80, 0)
        UltraGridColumn13.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn13.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn13.Width = 25
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn14.RowLayoutColumnInfo.OriginX = 23
        UltraGridColumn14.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn14.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(65, 0)
        UltraGridColumn14.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn14.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn14.Width = 41
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn15.RowLayoutColumnInfo.OriginX = 20
        UltraGridColumn15.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn15.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(107, 0)
        UltraGridColumn15.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn15.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn15.Width = 25
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn16.RowLayoutColumnInfo.OriginX = 25
        UltraGridColumn16.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn16.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(46, 0)
        UltraGridColumn16.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn16.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn16.Width = 31
        UltraGridColumn17.Header.VisiblePosition = 16
        UltraGridColumn17.RowLayoutColumnInfo.OriginX = 24
        UltraGridColumn17.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn17.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(107, 0)
        UltraGridColumn17.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn17.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn17.Width = 25
        UltraGridColumn18.Header.VisiblePosition = 17
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 39
        UltraGridColumn19.Header.VisiblePosition = 18
        UltraGridColumn19.RowLayoutColumnInfo.OriginX = 27
        UltraGridColumn19.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn19.Width = 37
        UltraGridColumn20.Header.VisiblePosition = 19
        UltraGridColumn20.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn20.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn20.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(75, 0)
        UltraGridColumn20.RowLayoutColumnInfo.SpanX = 3
        UltraGridColumn20.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn20.Width = 25
        UltraGridColumn21.Header.VisiblePosition = 20
        UltraGridColumn21.RowLayoutColumnInfo.OriginX = 29
        UltraGridColumn21.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn21.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(108, 52)
        UltraGridColumn21.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 36)
        UltraGridColumn21.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn21.RowLayoutColumnInfo.SpanY = 5
        UltraGridColumn21.Width = 25
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn22.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn22.RowLayoutColumnInfo.OriginY = 4
        UltraGridColumn22.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn22.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn23.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn23.RowLayoutColumnInfo.SpanX = 12
        UltraGridColumn23.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn24.Header.VisiblePosition = 23
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.Header.VisiblePosition = 24
        UltraGridColumn25.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        UltraGridBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.UltraGrid_Main_2.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.UltraGrid_Main_2.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main_2.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main_2.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main_2.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main_2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGrid_Main_2.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.UltraGrid_Main_2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main_2.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.UltraGrid_Main_2.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main_2.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main_2.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance3.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance3
        Me.UltraGrid_Main_2.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_Main_2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main_2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main_2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main_2.Name = "UltraGrid_Main_2"
        Me.UltraGrid_Main_2.Size = New System.Drawing.Size(513, 243)
        Me.UltraGrid_Main_2.TabIndex = 0
        Me.UltraGrid_Main_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_LIST_UP
        Me.btn_menu_LIST_UP.AcceptsFocus = False
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.White
        Appearance4.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_menu_LIST_UP.Appearance = Appearance4
        Me.btn_menu_LIST_UP.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_LIST_UP.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_menu_LIST_UP.Location = New System.Drawing.Point(4, 113)
        Me.btn_menu_LIST_UP.Name = "btn_menu_LIST_UP"
        Me.btn_menu_LIST_UP.ShowOutline = False
        Me.btn_menu_LIST_UP.Size = New System.Drawing.Size(70, 50)
        Me.btn_menu_LIST_UP.TabIndex = 2
        Me.btn_menu_LIST_UP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_LIST_DOWN
        Me.btn_menu_LIST_DOWN.AcceptsFocus = False
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_menu_LIST_DOWN.Appearance = Appearance5
        Me.btn_menu_LIST_DOWN.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_LIST_DOWN.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_menu_LIST_DOWN.Location = New System.Drawing.Point(4, 167)
        Me.btn_menu_LIST_DOWN.Name = "btn_menu_LIST_DOWN"
        Me.btn_menu_LIST_DOWN.ShowOutline = False
        Me.btn_menu_LIST_DOWN.Size = New System.Drawing.Size(70, 50)
        Me.btn_menu_LIST_DOWN.TabIndex = 3
        Me.btn_menu_LIST_DOWN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_KOL_MINUS
        Me.btn_menu_KOL_MINUS.AcceptsFocus = False
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_menu_KOL_MINUS.Appearance = Appearance6
        Me.btn_menu_KOL_MINUS.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_KOL_MINUS.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_menu_KOL_MINUS.Location = New System.Drawing.Point(4, 59)
        Me.btn_menu_KOL_MINUS.Name = "btn_menu_KOL_MINUS"
        Me.btn_menu_KOL_MINUS.ShowOutline = False
        Me.btn_menu_KOL_MINUS.Size = New System.Drawing.Size(70, 50)
        Me.btn_menu_KOL_MINUS.TabIndex = 1
        Me.btn_menu_KOL_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_KOL_PLUS
        Me.btn_menu_KOL_PLUS.AcceptsFocus = False
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_menu_KOL_PLUS.Appearance = Appearance7
        Me.btn_menu_KOL_PLUS.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_KOL_PLUS.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_menu_KOL_PLUS.Location = New System.Drawing.Point(4, 3)
        Me.btn_menu_KOL_PLUS.Name = "btn_menu_KOL_PLUS"
        Me.btn_menu_KOL_PLUS.ShowOutline = False
        Me.btn_menu_KOL_PLUS.Size = New System.Drawing.Size(70, 50)
        Me.btn_menu_KOL_PLUS.TabIndex = 0
        Me.btn_menu_KOL_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_SPLITTER_DOWN
        Me.btn_menu_SPLITTER_DOWN.AcceptsFocus = False
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.White
        Appearance8.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_menu_SPLITTER_DOWN.Appearance = Appearance8
        Me.btn_menu_SPLITTER_DOWN.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_SPLITTER_DOWN.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_menu_SPLITTER_DOWN.Location = New System.Drawing.Point(240, 4)
        Me.btn_menu_SPLITTER_DOWN.Name = "btn_menu_SPLITTER_DOWN"
        Me.btn_menu_SPLITTER_DOWN.ShowOutline = False
        Me.btn_menu_SPLITTER_DOWN.Size = New System.Drawing.Size(60, 60)
        Me.btn_menu_SPLITTER_DOWN.TabIndex = 11
        Me.btn_menu_SPLITTER_DOWN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_SPLITTER_UP
        Me.btn_menu_SPLITTER_UP.AcceptsFocus = False
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_menu_SPLITTER_UP.Appearance = Appearance9
        Me.btn_menu_SPLITTER_UP.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_SPLITTER_UP.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_menu_SPLITTER_UP.Location = New System.Drawing.Point(174, 4)
        Me.btn_menu_SPLITTER_UP.Name = "btn_menu_SPLITTER_UP"
        Me.btn_menu_SPLITTER_UP.ShowOutline = False
        Me.btn_menu_SPLITTER_UP.Size = New System.Drawing.Size(60, 60)
        Me.btn_menu_SPLITTER_UP.TabIndex = 10
        Me.btn_menu_SPLITTER_UP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_SIFRA
        Me.btn_menu_SIFRA.AcceptsFocus = False
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_menu_SIFRA.Appearance = Appearance10
        Me.btn_menu_SIFRA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_SIFRA.Location = New System.Drawing.Point(82, 4)
        Me.btn_menu_SIFRA.Name = "btn_menu_SIFRA"
        Me.btn_menu_SIFRA.ShowOutline = False
        Me.btn_menu_SIFRA.Size = New System.Drawing.Size(70, 60)
        Me.btn_menu_SIFRA.TabIndex = 4
        Me.btn_menu_SIFRA.Text = "xUNOS ŠIFRE"
        Me.btn_menu_SIFRA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_KOL
        Me.btn_menu_KOL.AcceptsFocus = False
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_menu_KOL.Appearance = Appearance11
        Me.btn_menu_KOL.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_KOL.Location = New System.Drawing.Point(4, 223)
        Me.btn_menu_KOL.Name = "btn_menu_KOL"
        Me.btn_menu_KOL.Size = New System.Drawing.Size(70, 50)
        Me.btn_menu_KOL.TabIndex = 5
        Me.btn_menu_KOL.Text = "xKOL."
        Me.btn_menu_KOL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_BRISI_SVE_STAVKE
        Me.btn_menu_BRISI_SVE_STAVKE.AcceptsFocus = False
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_menu_BRISI_SVE_STAVKE.Appearance = Appearance12
        Me.btn_menu_BRISI_SVE_STAVKE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_BRISI_SVE_STAVKE.Location = New System.Drawing.Point(107, 77)
        Me.btn_menu_BRISI_SVE_STAVKE.Name = "btn_menu_BRISI_SVE_STAVKE"
        Me.btn_menu_BRISI_SVE_STAVKE.ShowOutline = False
        Me.btn_menu_BRISI_SVE_STAVKE.Size = New System.Drawing.Size(96, 60)
        Me.btn_menu_BRISI_SVE_STAVKE.TabIndex = 9
        Me.btn_menu_BRISI_SVE_STAVKE.Text = "xBRIŠI SVE STAVKE"
        Me.btn_menu_BRISI_SVE_STAVKE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_DODAJ_ARTIKAL
        Me.btn_menu_DODAJ_ARTIKAL.AcceptsFocus = False
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_menu_DODAJ_ARTIKAL.Appearance = Appearance13
        Me.btn_menu_DODAJ_ARTIKAL.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_DODAJ_ARTIKAL.Location = New System.Drawing.Point(5, 4)
        Me.btn_menu_DODAJ_ARTIKAL.Name = "btn_menu_DODAJ_ARTIKAL"
        Me.btn_menu_DODAJ_ARTIKAL.ShowOutline = False
        Me.btn_menu_DODAJ_ARTIKAL.Size = New System.Drawing.Size(70, 60)
        Me.btn_menu_DODAJ_ARTIKAL.TabIndex = 6
        Me.btn_menu_DODAJ_ARTIKAL.Text = "xDODAJ ARTIKAL"
        Me.btn_menu_DODAJ_ARTIKAL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_BRISI_STAVKU
        Me.btn_menu_BRISI_STAVKU.AcceptsFocus = False
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_menu_BRISI_STAVKU.Appearance = Appearance14
        Me.btn_menu_BRISI_STAVKU.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_BRISI_STAVKU.Location = New System.Drawing.Point(7, 77)
        Me.btn_menu_BRISI_STAVKU.Name = "btn_menu_BRISI_STAVKU"
        Me.btn_menu_BRISI_STAVKU.ShowOutline = False
        Me.btn_menu_BRISI_STAVKU.Size = New System.Drawing.Size(96, 60)
        Me.btn_menu_BRISI_STAVKU.TabIndex = 8
        Me.btn_menu_BRISI_STAVKU.Text = "xBRIŠI STAVKU"
        Me.btn_menu_BRISI_STAVKU.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_IZBORNIK
        Me.btn_main_IZBORNIK.AcceptsFocus = False
        Appearance15.BackColor = System.Drawing.Color.SteelBlue
        Appearance15.BackColor2 = System.Drawing.Color.Black
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_IZBORNIK.Appearance = Appearance15
        Me.btn_main_IZBORNIK.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_main_IZBORNIK.Location = New System.Drawing.Point(156, 127)
        Me.btn_main_IZBORNIK.Name = "btn_main_IZBORNIK"
        Me.btn_main_IZBORNIK.ShowOutline = False
        Me.btn_main_IZBORNIK.Size = New System.Drawing.Size(144, 41)
        Me.btn_main_IZBORNIK.TabIndex = 4
        Me.btn_main_IZBORNIK.Text = "x IZBORNIK"
        Me.btn_main_IZBORNIK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_POVRATAK
        Me.btn_main_POVRATAK.AcceptsFocus = False
        Appearance16.BackColor = System.Drawing.Color.SteelBlue
        Appearance16.BackColor2 = System.Drawing.Color.Black
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_POVRATAK.Appearance = Appearance16
        Me.btn_main_POVRATAK.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_main_POVRATAK.Location = New System.Drawing.Point(8, 80)
        Me.btn_main_POVRATAK.Name = "btn_main_POVRATAK"
        Me.btn_main_POVRATAK.ShowOutline = False
        Me.btn_main_POVRATAK.Size = New System.Drawing.Size(144, 41)
        Me.btn_main_POVRATAK.TabIndex = 1
        Me.btn_main_POVRATAK.Text = "x POVRATAK"
        Me.btn_main_POVRATAK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_ZAKLJUCAK_OPCIJE
        Me.btn_main_ZAKLJUCAK_OPCIJE.AcceptsFocus = False
        Appearance17.BackColor = System.Drawing.Color.SteelBlue
        Appearance17.BackColor2 = System.Drawing.Color.Black
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_ZAKLJUCAK_OPCIJE.Appearance = Appearance17
        Me.btn_main_ZAKLJUCAK_OPCIJE.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_main_ZAKLJUCAK_OPCIJE.Location = New System.Drawing.Point(156, 80)
        Me.btn_main_ZAKLJUCAK_OPCIJE.Name = "btn_main_ZAKLJUCAK_OPCIJE"
        Me.btn_main_ZAKLJUCAK_OPCIJE.ShowOutline = False
        Me.btn_main_ZAKLJUCAK_OPCIJE.Size = New System.Drawing.Size(144, 41)
        Me.btn_main_ZAKLJUCAK_OPCIJE.TabIndex = 2
        Me.btn_main_ZAKLJUCAK_OPCIJE.Text = "xZAKLJUCAK OPCIJE"
        Me.btn_main_ZAKLJUCAK_OPCIJE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_ZAKLJUCAK
        Me.btn_main_ZAKLJUCAK.AcceptsFocus = False
        Appearance18.BackColor = System.Drawing.Color.SteelBlue
        Appearance18.BackColor2 = System.Drawing.Color.Black
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_ZAKLJUCAK.Appearance = Appearance18
        Me.btn_main_ZAKLJUCAK.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_main_ZAKLJUCAK.Location = New System.Drawing.Point(7, 12)
        Me.btn_main_ZAKLJUCAK.Name = "btn_main_ZAKLJUCAK"
        Me.btn_main_ZAKLJUCAK.ShowOutline = False
        Me.btn_main_ZAKLJUCAK.Size = New System.Drawing.Size(293, 55)
        Me.btn_main_ZAKLJUCAK.TabIndex = 0
        Me.btn_main_ZAKLJUCAK.Text = "xZAKLJUČAK"
        Me.btn_main_ZAKLJUCAK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_LADICA
        Me.btn_main_LADICA.AcceptsFocus = False
        Appearance19.BackColor = System.Drawing.Color.SteelBlue
        Appearance19.BackColor2 = System.Drawing.Color.Black
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_LADICA.Appearance = Appearance19
        Me.btn_main_LADICA.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_main_LADICA.Location = New System.Drawing.Point(8, 174)
        Me.btn_main_LADICA.Name = "btn_main_LADICA"
        Me.btn_main_LADICA.ShowOutline = False
        Me.btn_main_LADICA.Size = New System.Drawing.Size(144, 41)
        Me.btn_main_LADICA.TabIndex = 7
        Me.btn_main_LADICA.Text = "xLADICA"
        Me.btn_main_LADICA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_AKCIJE
        Me.btn_main_AKCIJE.AcceptsFocus = False
        Appearance20.BackColor = System.Drawing.Color.SteelBlue
        Appearance20.BackColor2 = System.Drawing.Color.Black
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_AKCIJE.Appearance = Appearance20
        Me.btn_main_AKCIJE.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_main_AKCIJE.Location = New System.Drawing.Point(8, 127)
        Me.btn_main_AKCIJE.Name = "btn_main_AKCIJE"
        Me.btn_main_AKCIJE.ShowOutline = False
        Me.btn_main_AKCIJE.Size = New System.Drawing.Size(144, 41)
        Me.btn_main_AKCIJE.TabIndex = 3
        Me.btn_main_AKCIJE.Text = "x AKCIJE"
        Me.btn_main_AKCIJE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'panel_back_1
        Me.panel_back_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.panel_back_1.Appearance = Appearance21
        'panel_back_1.ClientArea
        Me.panel_back_1.ClientArea.Controls.Add(Me.panel_back_2)
        Me.panel_back_1.ClientArea.Controls.Add(Me.Panel_DjelatnikVrijeme)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_ObjektName)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_ObjektType)
        Me.panel_back_1.ClientArea.Controls.Add(Me.picbox_logo)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nap_posl_prostor_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_nap_uredaj_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_bottom_right_1)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_bottom_right_2)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_certifikat_settings)
        Me.panel_back_1.ClientArea.Controls.Add(Me.lbl_fiskalizacija_settings)
        Me.panel_back_1.Location = New System.Drawing.Point(0, 0)
        Me.panel_back_1.Name = "panel_back_1"
        Me.panel_back_1.Size = New System.Drawing.Size(1024, 768)
        Me.panel_back_1.TabIndex = 0
        'panel_back_2
        Me.panel_back_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        'panel_back_2.ClientArea
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_nefiskal_eracuni_info)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_nefiskal_napojnice_info)
        Me.panel_back_2.ClientArea.Controls.Add(Me.Panel_Main)
        Me.panel_back_2.ClientArea.Controls.Add(Me.Panel_Iznos)
        Me.panel_back_2.ClientArea.Controls.Add(Me.panel_main_1)
        Me.panel_back_2.ClientArea.Controls.Add(Me.panel_main_2)
        Me.panel_back_2.ClientArea.Controls.Add(Me.lbl_nefiskal_racuni_info)
        Me.panel_back_2.Location = New System.Drawing.Point(1, 40)
        Me.panel_back_2.Name = "panel_back_2"
        Me.panel_back_2.Size = New System.Drawing.Size(1020, 689)
        Me.panel_back_2.TabIndex = 5
        'lbl_nefiskal_eracuni_info
        Me.lbl_nefiskal_eracuni_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.Black
        Appearance22.ForeColor = System.Drawing.Color.Red
        Appearance22.TextHAlignAsString = "Center"
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance22.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_eracuni_info.Appearance = Appearance22
        Me.lbl_nefiskal_eracuni_info.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.lbl_nefiskal_eracuni_info.Location = New System.Drawing.Point(711, 202)
        Me.lbl_nefiskal_eracuni_info.Name = "lbl_nefiskal_eracuni_info"
        Me.lbl_nefiskal_eracuni_info.Size = New System.Drawing.Size(304, 24)
        Me.lbl_nefiskal_eracuni_info.TabIndex = 33
        Me.lbl_nefiskal_eracuni_info.Text = "Postoje ERacuni u cekanju (1234)"
        'lbl_nefiskal_napojnice_info
        Me.lbl_nefiskal_napojnice_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.Black
        Appearance23.ForeColor = System.Drawing.Color.Red
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance23.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_napojnice_info.Appearance = Appearance23
        Me.lbl_nefiskal_napojnice_info.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_nefiskal_napojnice_info.Location = New System.Drawing.Point(711, 182)
        Me.lbl_nefiskal_napojnice_info.Name = "lbl_nefiskal_napojnice_info"
        Me.lbl_nefiskal_napojnice_info.Size = New System.Drawing.Size(304, 20)
        Me.lbl_nefiskal_napojnice_info.TabIndex = 32
        Me.lbl_nefiskal_napojnice_info.Text = "x Postoje nefiskalizirane napojnice (12345)"
        'Panel_Main
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel_Main.Appearance = Appearance24
        'Panel_Main.ClientArea
        Me.Panel_Main.ClientArea.Controls.Add(Me.panel_MAIN_TOUCH_ARTIKLI)
        Me.Panel_Main.ClientArea.Controls.Add(Me.UltraPanel_Grid)
        Me.Panel_Main.ClientArea.Controls.Add(Me.lbl_napomena)
        Me.Panel_Main.ClientArea.Controls.Add(Me.lbl_licence_expire)
        Me.Panel_Main.ClientArea.Controls.Add(Me.lbl_popust)
        Me.Panel_Main.Location = New System.Drawing.Point(2, 2)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(702, 682)
        Me.Panel_Main.TabIndex = 31
        'panel_MAIN_TOUCH_ARTIKLI
        Me.panel_MAIN_TOUCH_ARTIKLI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panel_MAIN_TOUCH_ARTIKLI.Controls.Add(Me.panel_SUB_ARTIKLI)
        Me.panel_MAIN_TOUCH_ARTIKLI.Controls.Add(Me.panel_SUB_TOUCH_GRUPE)
        Me.panel_MAIN_TOUCH_ARTIKLI.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.panel_MAIN_TOUCH_ARTIKLI.Location = New System.Drawing.Point(26, 495)
        Me.panel_MAIN_TOUCH_ARTIKLI.Name = "panel_MAIN_TOUCH_ARTIKLI"
        Me.panel_MAIN_TOUCH_ARTIKLI.Size = New System.Drawing.Size(305, 139)
        Me.panel_MAIN_TOUCH_ARTIKLI.TabIndex = 5
        'panel_SUB_ARTIKLI
        Me.panel_SUB_ARTIKLI.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panel_SUB_ARTIKLI.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.panel_SUB_ARTIKLI.Location = New System.Drawing.Point(10, 11)
        Me.panel_SUB_ARTIKLI.Name = "panel_SUB_ARTIKLI"
        Me.panel_SUB_ARTIKLI.Size = New System.Drawing.Size(283, 72)
        Me.panel_SUB_ARTIKLI.TabIndex = 0
        'panel_SUB_TOUCH_GRUPE
        Me.panel_SUB_TOUCH_GRUPE.BackColor = System.Drawing.Color.Gray
        Me.panel_SUB_TOUCH_GRUPE.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.panel_SUB_TOUCH_GRUPE.Location = New System.Drawing.Point(10, 88)
        Me.panel_SUB_TOUCH_GRUPE.Name = "panel_SUB_TOUCH_GRUPE"
        Me.panel_SUB_TOUCH_GRUPE.Size = New System.Drawing.Size(283, 39)
        Me.panel_SUB_TOUCH_GRUPE.TabIndex = 1
        'UltraPanel_Grid
        Appearance25.BackColor = System.Drawing.Color.Gray
        Me.UltraPanel_Grid.Appearance = Appearance25
        'UltraPanel_Grid.ClientArea
        Me.UltraPanel_Grid.ClientArea.Controls.Add(Me.UltraPanel_Buttons_Vetrical)
        Me.UltraPanel_Grid.ClientArea.Controls.Add(Me.UltraGrid_Main_2)
        Me.UltraPanel_Grid.ClientArea.Controls.Add(Me.UltraGrid_Main_1)
        Me.UltraPanel_Grid.Location = New System.Drawing.Point(0, 103)
        Me.UltraPanel_Grid.Name = "UltraPanel_Grid"
        Me.UltraPanel_Grid.Size = New System.Drawing.Size(681, 323)
        Me.UltraPanel_Grid.TabIndex = 3
        'UltraPanel_Buttons_Vetrical
        Appearance26.BackColor = System.Drawing.Color.LightGray
        Me.UltraPanel_Buttons_Vetrical.Appearance = Appearance26
        'UltraPanel_Buttons_Vetrical.ClientArea
        Me.UltraPanel_Buttons_Vetrical.ClientArea.Controls.Add(Me.btn_menu_KOL_PLUS)
        Me.UltraPanel_Buttons_Vetrical.ClientArea.Controls.Add(Me.btn_menu_LIST_UP)
        Me.UltraPanel_Buttons_Vetrical.ClientArea.Controls.Add(Me.btn_menu_LIST_DOWN)
        Me.UltraPanel_Buttons_Vetrical.ClientArea.Controls.Add(Me.btn_menu_KOL_MINUS)
        Me.UltraPanel_Buttons_Vetrical.ClientArea.Controls.Add(Me.btn_menu_KOL)
        Me.UltraPanel_Buttons_Vetrical.Location = New System.Drawing.Point(605, -1)
        Me.UltraPanel_Buttons_Vetrical.Name = "UltraPanel_Buttons_Vetrical"
        Me.UltraPanel_Buttons_Vetrical.Size = New System.Drawing.Size(76, 297)
        Me.UltraPanel_Buttons_Vetrical.TabIndex = 4
        'UltraGrid_Main_1
        Appearance27.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_Main_1.DisplayLayout.Appearance = Appearance27
        Me.UltraGrid_Main_1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.UltraGrid_Main_1.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.UltraGrid_Main_1.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_Main_1.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_Main_1.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_Main_1.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main_1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGrid_Main_1.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.UltraGrid_Main_1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_Main_1.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.UltraGrid_Main_1.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main_1.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_Main_1.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance29.BackColor = System.Drawing.Color.Black
        ScrollBarLook2.Appearance = Appearance29
        Me.UltraGrid_Main_1.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.UltraGrid_Main_1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid_Main_1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_Main_1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Main_1.Name = "UltraGrid_Main_1"
        Me.UltraGrid_Main_1.Size = New System.Drawing.Size(576, 308)
        Me.UltraGrid_Main_1.TabIndex = 5
        Me.UltraGrid_Main_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'lbl_napomena
        Appearance30.BackColor = System.Drawing.Color.Black
        Appearance30.ForeColor = System.Drawing.Color.White
        Appearance30.TextHAlignAsString = "Center"
        Appearance30.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance30.TextVAlignAsString = "Middle"
        Me.lbl_napomena.Appearance = Appearance30
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_napomena.Location = New System.Drawing.Point(3, 47)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_napomena.Size = New System.Drawing.Size(695, 52)
        Me.lbl_napomena.TabIndex = 5
        Me.lbl_napomena.Text = "ssssss"
        'lbl_licence_expire
        Appearance31.BackColor = System.Drawing.Color.Black
        Appearance31.ForeColor = System.Drawing.Color.Red
        Appearance31.TextHAlignAsString = "Center"
        Appearance31.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance31.TextVAlignAsString = "Middle"
        Me.lbl_licence_expire.Appearance = Appearance31
        Me.lbl_licence_expire.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_licence_expire.Location = New System.Drawing.Point(3, 1)
        Me.lbl_licence_expire.Name = "lbl_licence_expire"
        Me.lbl_licence_expire.Size = New System.Drawing.Size(695, 22)
        Me.lbl_licence_expire.TabIndex = 10
        Me.lbl_licence_expire.Text = "x Program will wxpire - please contact Firma d.o.o. warning message to the user"
        'lbl_popust
        Appearance32.BackColor = System.Drawing.Color.Black
        Appearance32.ForeColor = System.Drawing.Color.Yellow
        Appearance32.TextHAlignAsString = "Center"
        Appearance32.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance32.TextVAlignAsString = "Middle"
        Me.lbl_popust.Appearance = Appearance32
        Me.lbl_popust.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_popust.Location = New System.Drawing.Point(3, 24)
        Me.lbl_popust.Name = "lbl_popust"
        Me.lbl_popust.Size = New System.Drawing.Size(695, 22)
        Me.lbl_popust.TabIndex = 11
        Me.lbl_popust.Text = "x Popust: Na artikle sa popustom na cijenu"
        'Panel_Iznos
        Me.Panel_Iznos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel_Iznos.Appearance = Appearance33
        'Panel_Iznos.ClientArea
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_VPC_total)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_vpc_static)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_pred_racun)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_pov_nak)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_pov_nak_static)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_PDV_total)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_Price_BezPopusta)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_discount)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_pdv_static)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_iznos_bez_popusta_static)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_discount_stat)
        Me.Panel_Iznos.ClientArea.Controls.Add(Me.lbl_TotalPrice)
        Me.Panel_Iznos.Location = New System.Drawing.Point(710, 3)
        Me.Panel_Iznos.Name = "Panel_Iznos"
        Me.Panel_Iznos.Size = New System.Drawing.Size(305, 154)
        Me.Panel_Iznos.TabIndex = 0
        'lbl_VPC_total
        Appearance34.ForeColor = System.Drawing.Color.Black
        Appearance34.TextHAlignAsString = "Left"
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance34.TextVAlignAsString = "Middle"
        Me.lbl_VPC_total.Appearance = Appearance34
        Me.lbl_VPC_total.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_VPC_total.Location = New System.Drawing.Point(214, 126)
        Me.lbl_VPC_total.Name = "lbl_VPC_total"
        Me.lbl_VPC_total.Size = New System.Drawing.Size(90, 26)
        Me.lbl_VPC_total.TabIndex = 12
        Me.lbl_VPC_total.Text = "23.435,56"
        'lbl_vpc_static
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Appearance35.TextHAlignAsString = "Right"
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance35.TextVAlignAsString = "Middle"
        Me.lbl_vpc_static.Appearance = Appearance35
        Me.lbl_vpc_static.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_vpc_static.Location = New System.Drawing.Point(153, 126)
        Me.lbl_vpc_static.Name = "lbl_vpc_static"
        Me.lbl_vpc_static.Size = New System.Drawing.Size(60, 26)
        Me.lbl_vpc_static.TabIndex = 11
        Me.lbl_vpc_static.Text = "xVPC:"
        'lbl_pred_racun
        Appearance36.ForeColor = System.Drawing.Color.Black
        Appearance36.TextHAlignAsString = "Right"
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance36.TextVAlignAsString = "Middle"
        Me.lbl_pred_racun.Appearance = Appearance36
        Me.lbl_pred_racun.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_pred_racun.Location = New System.Drawing.Point(135, 99)
        Me.lbl_pred_racun.Name = "lbl_pred_racun"
        Me.lbl_pred_racun.Size = New System.Drawing.Size(162, 26)
        Me.lbl_pred_racun.TabIndex = 8
        Me.lbl_pred_racun.Text = "x 45654-Pj1-1 (34.345,34)"
        'lbl_pov_nak
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.TextHAlignAsString = "Left"
        Appearance37.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance37.TextVAlignAsString = "Middle"
        Me.lbl_pov_nak.Appearance = Appearance37
        Me.lbl_pov_nak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_pov_nak.Location = New System.Drawing.Point(58, 107)
        Me.lbl_pov_nak.Name = "lbl_pov_nak"
        Me.lbl_pov_nak.Size = New System.Drawing.Size(76, 18)
        Me.lbl_pov_nak.TabIndex = 7
        Me.lbl_pov_nak.Text = "23.435,56"
        'lbl_pov_nak_static
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Appearance38.TextHAlignAsString = "Right"
        Appearance38.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance38.TextVAlignAsString = "Middle"
        Me.lbl_pov_nak_static.Appearance = Appearance38
        Me.lbl_pov_nak_static.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_pov_nak_static.Location = New System.Drawing.Point(1, 107)
        Me.lbl_pov_nak_static.Name = "lbl_pov_nak_static"
        Me.lbl_pov_nak_static.Size = New System.Drawing.Size(56, 18)
        Me.lbl_pov_nak_static.TabIndex = 6
        Me.lbl_pov_nak_static.Text = "xP.nak.:"
        'lbl_PDV_total
        Appearance39.ForeColor = System.Drawing.Color.Black
        Appearance39.TextHAlignAsString = "Left"
        Appearance39.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance39.TextVAlignAsString = "Middle"
        Me.lbl_PDV_total.Appearance = Appearance39
        Me.lbl_PDV_total.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_PDV_total.Location = New System.Drawing.Point(62, 126)
        Me.lbl_PDV_total.Name = "lbl_PDV_total"
        Me.lbl_PDV_total.Size = New System.Drawing.Size(90, 26)
        Me.lbl_PDV_total.TabIndex = 10
        Me.lbl_PDV_total.Text = "23.435,56"
        'lbl_Price_BezPopusta
        Appearance40.ForeColor = System.Drawing.Color.Black
        Appearance40.TextHAlignAsString = "Left"
        Appearance40.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance40.TextVAlignAsString = "Middle"
        Me.lbl_Price_BezPopusta.Appearance = Appearance40
        Me.lbl_Price_BezPopusta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Price_BezPopusta.Location = New System.Drawing.Point(229, 2)
        Me.lbl_Price_BezPopusta.Name = "lbl_Price_BezPopusta"
        Me.lbl_Price_BezPopusta.Size = New System.Drawing.Size(73, 18)
        Me.lbl_Price_BezPopusta.TabIndex = 3
        Me.lbl_Price_BezPopusta.Text = "4.134,45"
        'lbl_discount
        Appearance41.ForeColor = System.Drawing.Color.Black
        Appearance41.TextHAlignAsString = "Left"
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance41.TextVAlignAsString = "Middle"
        Me.lbl_discount.Appearance = Appearance41
        Me.lbl_discount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_discount.Location = New System.Drawing.Point(55, 2)
        Me.lbl_discount.Name = "lbl_discount"
        Me.lbl_discount.Size = New System.Drawing.Size(64, 18)
        Me.lbl_discount.TabIndex = 1
        Me.lbl_discount.Text = "x 34%"
        'lbl_pdv_static
        Appearance42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Appearance42.TextHAlignAsString = "Right"
        Appearance42.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance42.TextVAlignAsString = "Middle"
        Me.lbl_pdv_static.Appearance = Appearance42
        Me.lbl_pdv_static.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_pdv_static.Location = New System.Drawing.Point(1, 126)
        Me.lbl_pdv_static.Name = "lbl_pdv_static"
        Me.lbl_pdv_static.Size = New System.Drawing.Size(60, 26)
        Me.lbl_pdv_static.TabIndex = 9
        Me.lbl_pdv_static.Text = "xPDV:"
        'lbl_iznos_bez_popusta_static
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Appearance43.TextHAlignAsString = "Right"
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance43.TextVAlignAsString = "Middle"
        Me.lbl_iznos_bez_popusta_static.Appearance = Appearance43
        Me.lbl_iznos_bez_popusta_static.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_iznos_bez_popusta_static.Location = New System.Drawing.Point(120, 3)
        Me.lbl_iznos_bez_popusta_static.Name = "lbl_iznos_bez_popusta_static"
        Me.lbl_iznos_bez_popusta_static.Size = New System.Drawing.Size(108, 16)
        Me.lbl_iznos_bez_popusta_static.TabIndex = 2
        Me.lbl_iznos_bez_popusta_static.Text = "xIznos bez popusta:"
        'lbl_discount_stat
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Appearance44.TextHAlignAsString = "Right"
        Appearance44.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance44.TextVAlignAsString = "Middle"
        Me.lbl_discount_stat.Appearance = Appearance44
        Me.lbl_discount_stat.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_discount_stat.Location = New System.Drawing.Point(0, 3)
        Me.lbl_discount_stat.Name = "lbl_discount_stat"
        Me.lbl_discount_stat.Size = New System.Drawing.Size(54, 16)
        Me.lbl_discount_stat.TabIndex = 0
        Me.lbl_discount_stat.Text = "xPopust:"
        'lbl_TotalPrice
        Appearance45.ForeColor = System.Drawing.Color.Black
        Appearance45.TextHAlignAsString = "Right"
        Appearance45.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance45.TextVAlignAsString = "Bottom"
        Me.lbl_TotalPrice.Appearance = Appearance45
        Me.lbl_TotalPrice.Font = New System.Drawing.Font("Tahoma", 39.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_TotalPrice.Location = New System.Drawing.Point(5, 21)
        Me.lbl_TotalPrice.Name = "lbl_TotalPrice"
        Me.lbl_TotalPrice.Size = New System.Drawing.Size(297, 73)
        Me.lbl_TotalPrice.TabIndex = 4
        Me.lbl_TotalPrice.Text = "562.435,56"
        'panel_main_1
        Me.panel_main_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        'panel_main_1.ClientArea
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_main_CUSTOM_4)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_main_CUSTOM_3)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_main_CUSTOM_1)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_main_CUSTOM_2)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_AKCIJE_STAVKE)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_BRISI_STAVKU)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_DODAJ_ARTIKAL)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_BRISI_SVE_STAVKE)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_SPLITTER_DOWN)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_SIFRA)
        Me.panel_main_1.ClientArea.Controls.Add(Me.btn_menu_SPLITTER_UP)
        Me.panel_main_1.Location = New System.Drawing.Point(710, 227)
        Me.panel_main_1.Name = "panel_main_1"
        Me.panel_main_1.Size = New System.Drawing.Size(305, 187)
        Me.panel_main_1.TabIndex = 2
        'btn_main_CUSTOM_4
        Me.btn_main_CUSTOM_4.AcceptsFocus = False
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_CUSTOM_4.Appearance = Appearance46
        Me.btn_main_CUSTOM_4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_main_CUSTOM_4.Location = New System.Drawing.Point(246, 146)
        Me.btn_main_CUSTOM_4.Name = "btn_main_CUSTOM_4"
        Me.btn_main_CUSTOM_4.ShowOutline = False
        Me.btn_main_CUSTOM_4.Size = New System.Drawing.Size(56, 38)
        Me.btn_main_CUSTOM_4.TabIndex = 20
        Me.btn_main_CUSTOM_4.Text = "x CUST 4"
        Me.btn_main_CUSTOM_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_CUSTOM_3
        Me.btn_main_CUSTOM_3.AcceptsFocus = False
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_CUSTOM_3.Appearance = Appearance47
        Me.btn_main_CUSTOM_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_main_CUSTOM_3.Location = New System.Drawing.Point(165, 146)
        Me.btn_main_CUSTOM_3.Name = "btn_main_CUSTOM_3"
        Me.btn_main_CUSTOM_3.ShowOutline = False
        Me.btn_main_CUSTOM_3.Size = New System.Drawing.Size(56, 38)
        Me.btn_main_CUSTOM_3.TabIndex = 19
        Me.btn_main_CUSTOM_3.Text = "x CUST 3"
        Me.btn_main_CUSTOM_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_CUSTOM_1
        Me.btn_main_CUSTOM_1.AcceptsFocus = False
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_CUSTOM_1.Appearance = Appearance48
        Me.btn_main_CUSTOM_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_main_CUSTOM_1.Location = New System.Drawing.Point(10, 148)
        Me.btn_main_CUSTOM_1.Name = "btn_main_CUSTOM_1"
        Me.btn_main_CUSTOM_1.ShowOutline = False
        Me.btn_main_CUSTOM_1.Size = New System.Drawing.Size(65, 38)
        Me.btn_main_CUSTOM_1.TabIndex = 17
        Me.btn_main_CUSTOM_1.Text = "x CUST 1"
        Me.btn_main_CUSTOM_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_main_CUSTOM_2
        Me.btn_main_CUSTOM_2.AcceptsFocus = False
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance49.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_CUSTOM_2.Appearance = Appearance49
        Me.btn_main_CUSTOM_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_main_CUSTOM_2.Location = New System.Drawing.Point(82, 148)
        Me.btn_main_CUSTOM_2.Name = "btn_main_CUSTOM_2"
        Me.btn_main_CUSTOM_2.ShowOutline = False
        Me.btn_main_CUSTOM_2.Size = New System.Drawing.Size(56, 38)
        Me.btn_main_CUSTOM_2.TabIndex = 18
        Me.btn_main_CUSTOM_2.Text = "x CUST 2"
        Me.btn_main_CUSTOM_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'btn_menu_AKCIJE_STAVKE
        Me.btn_menu_AKCIJE_STAVKE.AcceptsFocus = False
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(185, Byte), Integer))
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_menu_AKCIJE_STAVKE.Appearance = Appearance50
        Me.btn_menu_AKCIJE_STAVKE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_menu_AKCIJE_STAVKE.Location = New System.Drawing.Point(207, 77)
        Me.btn_menu_AKCIJE_STAVKE.Name = "btn_menu_AKCIJE_STAVKE"
        Me.btn_menu_AKCIJE_STAVKE.ShowOutline = False
        Me.btn_menu_AKCIJE_STAVKE.Size = New System.Drawing.Size(96, 60)
        Me.btn_menu_AKCIJE_STAVKE.TabIndex = 16
        Me.btn_menu_AKCIJE_STAVKE.Text = "xAKCIJE STAVKE"
        Me.btn_menu_AKCIJE_STAVKE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'panel_main_2
        Me.panel_main_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        'panel_main_2.ClientArea
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_KALKULATOR)
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_IZBORNIK)
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_ZAKLJUCAK)
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_POVRATAK)
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_AKCIJE)
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_ZAKLJUCAK_OPCIJE)
        Me.panel_main_2.ClientArea.Controls.Add(Me.btn_main_LADICA)
        Me.panel_main_2.Location = New System.Drawing.Point(710, 419)
        Me.panel_main_2.Name = "panel_main_2"
        Me.panel_main_2.Size = New System.Drawing.Size(305, 265)
        Me.panel_main_2.TabIndex = 3
        'btn_main_KALKULATOR
        Me.btn_main_KALKULATOR.AcceptsFocus = False
        Appearance51.BackColor = System.Drawing.Color.SteelBlue
        Appearance51.BackColor2 = System.Drawing.Color.Black
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_main_KALKULATOR.Appearance = Appearance51
        Me.btn_main_KALKULATOR.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btn_main_KALKULATOR.Location = New System.Drawing.Point(156, 174)
        Me.btn_main_KALKULATOR.Name = "btn_main_KALKULATOR"
        Me.btn_main_KALKULATOR.ShowOutline = False
        Me.btn_main_KALKULATOR.Size = New System.Drawing.Size(144, 41)
        Me.btn_main_KALKULATOR.TabIndex = 10
        Me.btn_main_KALKULATOR.Text = "x KALKULATOR"
        Me.btn_main_KALKULATOR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        'lbl_nefiskal_racuni_info
        Me.lbl_nefiskal_racuni_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.Black
        Appearance52.ForeColor = System.Drawing.Color.Red
        Appearance52.TextHAlignAsString = "Center"
        Appearance52.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance52.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_racuni_info.Appearance = Appearance52
        Me.lbl_nefiskal_racuni_info.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_nefiskal_racuni_info.Location = New System.Drawing.Point(711, 158)
        Me.lbl_nefiskal_racuni_info.Name = "lbl_nefiskal_racuni_info"
        Me.lbl_nefiskal_racuni_info.Size = New System.Drawing.Size(304, 24)
        Me.lbl_nefiskal_racuni_info.TabIndex = 1
        Me.lbl_nefiskal_racuni_info.Text = "xPostoje nefiskalizirani racuni (12345)"
        'Panel_DjelatnikVrijeme
        Me.Panel_DjelatnikVrijeme.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        'Panel_DjelatnikVrijeme.ClientArea
        Me.Panel_DjelatnikVrijeme.ClientArea.Controls.Add(Me.lbl_Time)
        Me.Panel_DjelatnikVrijeme.ClientArea.Controls.Add(Me.lbl_date)
        Me.Panel_DjelatnikVrijeme.ClientArea.Controls.Add(Me.lbl_Djel_Static)
        Me.Panel_DjelatnikVrijeme.ClientArea.Controls.Add(Me.lbl_djelatnik)
        Me.Panel_DjelatnikVrijeme.Location = New System.Drawing.Point(599, 0)
        Me.Panel_DjelatnikVrijeme.Name = "Panel_DjelatnikVrijeme"
        Me.Panel_DjelatnikVrijeme.Size = New System.Drawing.Size(419, 34)
        Me.Panel_DjelatnikVrijeme.TabIndex = 3
        'lbl_Time
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance53.TextHAlignAsString = "Right"
        Appearance53.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance53.TextVAlignAsString = "Middle"
        Me.lbl_Time.Appearance = Appearance53
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 12.75!)
        Me.lbl_Time.Location = New System.Drawing.Point(334, 5)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(83, 26)
        Me.lbl_Time.TabIndex = 3
        Me.lbl_Time.Text = "15:42:56"
        'lbl_date
        Appearance54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance54.TextHAlignAsString = "Right"
        Appearance54.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance54.TextVAlignAsString = "Middle"
        Me.lbl_date.Appearance = Appearance54
        Me.lbl_date.Font = New System.Drawing.Font("Tahoma", 12.75!)
        Me.lbl_date.Location = New System.Drawing.Point(237, 5)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(96, 26)
        Me.lbl_date.TabIndex = 2
        Me.lbl_date.Text = "23.20.2030"
        'lbl_Djel_Static
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance55.TextHAlignAsString = "Right"
        Appearance55.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance55.TextVAlignAsString = "Middle"
        Me.lbl_Djel_Static.Appearance = Appearance55
        Me.lbl_Djel_Static.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Djel_Static.Location = New System.Drawing.Point(2, 5)
        Me.lbl_Djel_Static.Name = "lbl_Djel_Static"
        Me.lbl_Djel_Static.Size = New System.Drawing.Size(83, 26)
        Me.lbl_Djel_Static.TabIndex = 0
        Me.lbl_Djel_Static.Text = "x Djelatnik:"
        'lbl_djelatnik
        Appearance56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(222, Byte), Integer))
        Appearance56.TextHAlignAsString = "Left"
        Appearance56.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance56.TextVAlignAsString = "Middle"
        Me.lbl_djelatnik.Appearance = Appearance56
        Me.lbl_djelatnik.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_djelatnik.Location = New System.Drawing.Point(86, 5)
        Me.lbl_djelatnik.Name = "lbl_djelatnik"
        Me.lbl_djelatnik.Size = New System.Drawing.Size(150, 26)
        Me.lbl_djelatnik.TabIndex = 1
        Me.lbl_djelatnik.Text = "Pero Peric Pero Peric"
        'lbl_ObjektName
        Me.lbl_ObjektName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.ForeColor = System.Drawing.Color.Gold
        Appearance57.TextHAlignAsString = "Left"
        Appearance57.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance57.TextVAlignAsString = "Middle"
        Me.lbl_ObjektName.Appearance = Appearance57
        Me.lbl_ObjektName.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_ObjektName.Location = New System.Drawing.Point(310, 1)
        Me.lbl_ObjektName.Name = "lbl_ObjektName"
        Me.lbl_ObjektName.Size = New System.Drawing.Size(269, 35)
        Me.lbl_ObjektName.TabIndex = 2
        Me.lbl_ObjektName.Text = "RESTORAN DEMO"
        'lbl_ObjektType
        Appearance58.ForeColor = System.Drawing.Color.DeepSkyBlue
        Appearance58.TextHAlignAsString = "Right"
        Appearance58.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance58.TextVAlignAsString = "Middle"
        Me.lbl_ObjektType.Appearance = Appearance58
        Me.lbl_ObjektType.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_ObjektType.Location = New System.Drawing.Point(151, 1)
        Me.lbl_ObjektType.Name = "lbl_ObjektType"
        Me.lbl_ObjektType.Size = New System.Drawing.Size(153, 35)
        Me.lbl_ObjektType.TabIndex = 1
        Me.lbl_ObjektType.Text = "Restaurant:"
        'picbox_logo
        Me.picbox_logo.BorderShadowColor = System.Drawing.Color.Empty
        Me.picbox_logo.Image = CType(resources.GetObject("picbox_logo.Image"), Object)
        Me.picbox_logo.Location = New System.Drawing.Point(9, 4)
        Me.picbox_logo.Name = "picbox_logo"
        Me.picbox_logo.Size = New System.Drawing.Size(140, 30)
        Me.picbox_logo.TabIndex = 0
        'lbl_nap_posl_prostor_settings
        Me.lbl_nap_posl_prostor_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance59.TextHAlignAsString = "Center"
        Appearance59.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance59.TextVAlignAsString = "Middle"
        Me.lbl_nap_posl_prostor_settings.Appearance = Appearance59
        Me.lbl_nap_posl_prostor_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_nap_posl_prostor_settings.Location = New System.Drawing.Point(190, 749)
        Me.lbl_nap_posl_prostor_settings.Name = "lbl_nap_posl_prostor_settings"
        Me.lbl_nap_posl_prostor_settings.Size = New System.Drawing.Size(195, 16)
        Me.lbl_nap_posl_prostor_settings.TabIndex = 9
        Me.lbl_nap_posl_prostor_settings.Text = "X Posl.Prostor: Poslovnica 1"
        'lbl_nap_uredaj_settings
        Me.lbl_nap_uredaj_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance60.TextHAlignAsString = "Center"
        Appearance60.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance60.TextVAlignAsString = "Middle"
        Me.lbl_nap_uredaj_settings.Appearance = Appearance60
        Me.lbl_nap_uredaj_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_nap_uredaj_settings.Location = New System.Drawing.Point(190, 732)
        Me.lbl_nap_uredaj_settings.Name = "lbl_nap_uredaj_settings"
        Me.lbl_nap_uredaj_settings.Size = New System.Drawing.Size(195, 16)
        Me.lbl_nap_uredaj_settings.TabIndex = 8
        Me.lbl_nap_uredaj_settings.Text = "X Nap.uređaj: 123     Slij: P"
        'lbl_bottom_right_1
        Me.lbl_bottom_right_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(211, Byte), Integer))
        Appearance61.TextHAlignAsString = "Right"
        Appearance61.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance61.TextVAlignAsString = "Middle"
        Me.lbl_bottom_right_1.Appearance = Appearance61
        Me.lbl_bottom_right_1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_bottom_right_1.Location = New System.Drawing.Point(787, 733)
        Me.lbl_bottom_right_1.Name = "lbl_bottom_right_1"
        Me.lbl_bottom_right_1.Size = New System.Drawing.Size(226, 16)
        Me.lbl_bottom_right_1.TabIndex = 12
        Me.lbl_bottom_right_1.Text = "x Blue POS - informacijski POS sustavi"
        'lbl_bottom_right_2
        Me.lbl_bottom_right_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(211, Byte), Integer))
        Appearance62.TextHAlignAsString = "Right"
        Appearance62.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance62.TextVAlignAsString = "Middle"
        Me.lbl_bottom_right_2.Appearance = Appearance62
        Me.lbl_bottom_right_2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_bottom_right_2.Location = New System.Drawing.Point(787, 750)
        Me.lbl_bottom_right_2.Name = "lbl_bottom_right_2"
        Me.lbl_bottom_right_2.Size = New System.Drawing.Size(226, 16)
        Me.lbl_bottom_right_2.TabIndex = 13
        Me.lbl_bottom_right_2.Text = "x Firma d.o.o.    www.firma.example"
        'lbl_certifikat_settings
        Me.lbl_certifikat_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance63.TextHAlignAsString = "Center"
        Appearance63.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance63.TextVAlignAsString = "Middle"
        Me.lbl_certifikat_settings.Appearance = Appearance63
        Me.lbl_certifikat_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_certifikat_settings.Location = New System.Drawing.Point(7, 749)
        Me.lbl_certifikat_settings.Name = "lbl_certifikat_settings"
        Me.lbl_certifikat_settings.Size = New System.Drawing.Size(182, 16)
        Me.lbl_certifikat_settings.TabIndex = 7
        Me.lbl_certifikat_settings.Text = "X Certifikat: Greška DEMO"
        'lbl_fiskalizacija_settings
        Me.lbl_fiskalizacija_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance64.TextHAlignAsString = "Center"
        Appearance64.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance64.TextVAlignAsString = "Middle"
        Me.lbl_fiskalizacija_settings.Appearance = Appearance64
        Me.lbl_fiskalizacija_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_fiskalizacija_settings.Location = New System.Drawing.Point(7, 732)
        Me.lbl_fiskalizacija_settings.Name = "lbl_fiskalizacija_settings"
        Me.lbl_fiskalizacija_settings.Size = New System.Drawing.Size(182, 16)
        Me.lbl_fiskalizacija_settings.TabIndex = 6
        Me.lbl_fiskalizacija_settings.Text = "X Fiskalizacija: DA  DEMO"
        'UserControl_DJELATNIK_TOUCH
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.Controls.Add(Me.panel_back_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "UserControl_DJELATNIK_TOUCH"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.UltraGrid_Main_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_back_1.ClientArea.ResumeLayout(False)
        Me.panel_back_1.ResumeLayout(False)
        Me.panel_back_2.ClientArea.ResumeLayout(False)
        Me.panel_back_2.ResumeLayout(False)
        Me.Panel_Main.ClientArea.ResumeLayout(False)
        Me.Panel_Main.ResumeLayout(False)
        Me.panel_MAIN_TOUCH_ARTIKLI.ResumeLayout(False)
        Me.UltraPanel_Grid.ClientArea.ResumeLayout(False)
        Me.UltraPanel_Grid.ResumeLayout(False)
        Me.UltraPanel_Buttons_Vetrical.ClientArea.ResumeLayout(False)
        Me.UltraPanel_Buttons_Vetrical.ResumeLayout(False)
        CType(Me.UltraGrid_Main_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Iznos.ClientArea.ResumeLayout(False)
        Me.Panel_Iznos.ResumeLayout(False)
        Me.panel_main_1.ClientArea.ResumeLayout(False)
        Me.panel_main_1.ResumeLayout(False)
        Me.panel_main_2.ClientArea.ResumeLayout(False)
        Me.panel_main_2.ResumeLayout(False)
        Me.Panel_DjelatnikVrijeme.ClientArea.ResumeLayout(False)
        Me.Panel_DjelatnikVrijeme.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
