' Designer part of UserControl_ADMINISTRATOR: the controls, the toolbar manager with every tool key that
' UltraToolbarsManager_ToolClick (.ToolClick.vb) handles and every popup that .DBSettings_DropDownButtonsToolItems.vb hands to the drop-down buttons (with the
' tools each popup lists), and the group boxes whose Resize handlers (.Display_GUI_Resize.vb, .Resize_SetView_FiskalizacijaInfo.vb) lay the buttons out. Captions are replaced by SetAllStaticStrings.
Partial Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.panel_back_1 = New Infragistics.Win.Misc.UltraPanel()
        Me.PanelTop = New Infragistics.Win.Misc.UltraPanel()
        Me.PictureBox_BLUEPOS = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.PictureBox_SUBMAIN = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lbl_ObjektType = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ObjektName = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_kontrolni_centar = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_licence_expire = New Infragistics.Win.Misc.UltraLabel()
        Me.panel_back_2 = New Infragistics.Win.Misc.UltraPanel()
        Me.GroupBox_Main = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lbl_stat_3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_BUSS_year = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_u_sustavu_pdv = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_fiskalizacija_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_certifikat_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_posl_prostor_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_uredaj_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_racuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_napojnice_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_eracuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.btn_exit = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_OsnovniPodaci = New Infragistics.Win.Misc.UltraGroupBox()
        Me.udd_artikli = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btn_osn_grupe_artikala = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_grupe_touch_screen = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_grupe_pdv = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_djelatnici = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_dobavljaci = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_tvrtke = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_narucitelji = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_mjesta_otpreme = New Infragistics.Win.Misc.UltraButton()
        Me.btn_osn_nacini_placanja = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Pregledi = New Infragistics.Win.Misc.UltraGroupBox()
        Me.btn_preg_svi_racuni = New Infragistics.Win.Misc.UltraButton()
        Me.btn_preg_dnevna_lista = New Infragistics.Win.Misc.UltraButton()
        Me.udd_preg_racuni_radni = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_preg_detaljna_lista = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btn_preg_posebna_lista = New Infragistics.Win.Misc.UltraButton()
        Me.btn_preg_racuni_za_tvrtke = New Infragistics.Win.Misc.UltraButton()
        Me.btn_preg_racuni_za_kred_kartice = New Infragistics.Win.Misc.UltraButton()
        Me.btn_preg_racuni_za_nacin_placanja = New Infragistics.Win.Misc.UltraButton()
        Me.btn_preg_racuni_za_pojed_tvrtke = New Infragistics.Win.Misc.UltraButton()
        Me.btn_preg_stornirani_racuni = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Izvjestaji = New Infragistics.Win.Misc.UltraGroupBox()
        Me.udd_izvj_fin_dnevno = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_fin_period = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_mat_dnevno = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_mat_period = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_dnevni_prometi = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_specific = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_napojnica = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_izvj_prometa_i_napojnica = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btn_izvj_ulazni_racuni = New Infragistics.Win.Misc.UltraButton()
        Me.btn_izvj_izlazni_racuni = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Skladiste = New Infragistics.Win.Misc.UltraGroupBox()
        Me.udd_sklad_primke = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_izdatnice = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_inventura = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_narudzbenice = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_kalkulacija_cijena = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_stanje_osnovno = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_stanje_detaljno = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_izvjestaji = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_sklad_alati = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btn_sklad_pocetno_stanje = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Management = New Infragistics.Win.Misc.UltraGroupBox()
        Me.udd_manag_ured_racuni = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_manag_e_racuni = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_manag_fisk_racuni = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_manag_fisk_napojnice = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_manag_ponude = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_manag_napojnice = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btn_manag_CJENIK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_manag_NALJEPNICE_ISPIS = New Infragistics.Win.Misc.UltraButton()
        Me.btn_manag_TEMP4 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_manag_TEMP5 = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_Servis = New Infragistics.Win.Misc.UltraGroupBox()
        Me.udd_ser_podesavanje = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_ser_ext_sustavi = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_ser_baza_podataka = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_ser_auto_zadaci = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.udd_ser_info = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btn_ser_administrators = New Infragistics.Win.Misc.UltraButton()
        Me.btn_ser_poslovna_godina = New Infragistics.Win.Misc.UltraButton()
        Me.btn_ser_log = New Infragistics.Win.Misc.UltraButton()
        Me.btn_ser_pokretanje_programa = New Infragistics.Win.Misc.UltraButton()
        Me.btn_ser_dnevni_polog = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Bottom = New Infragistics.Win.Misc.UltraPanel()
        Me.PanelBottom_PleaseWait = New Infragistics.Win.Misc.UltraPanel()
        Me.picBox_PleaseWait = New System.Windows.Forms.PictureBox()
        Me.lbl_plavo1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_plavo2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_time = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_pleaseWait = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._UserControl_Admin_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_Admin_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_Admin_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_Admin_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.bw_main = New System.ComponentModel.BackgroundWorker()
        Me.panel_back_1.ClientArea.SuspendLayout()
        Me.panel_back_1.SuspendLayout()
        Me.PanelTop.ClientArea.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.panel_back_2.ClientArea.SuspendLayout()
        Me.panel_back_2.SuspendLayout()
        Me.Panel_Bottom.ClientArea.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.PanelBottom_PleaseWait.ClientArea.SuspendLayout()
        Me.PanelBottom_PleaseWait.SuspendLayout()
        Me.GroupBox_Main.SuspendLayout()
        Me.GroupBox_OsnovniPodaci.SuspendLayout()
        Me.GroupBox_Pregledi.SuspendLayout()
        Me.GroupBox_Izvjestaji.SuspendLayout()
        Me.GroupBox_Skladiste.SuspendLayout()
        Me.GroupBox_Management.SuspendLayout()
        Me.GroupBox_Servis.SuspendLayout()
        CType(Me.picBox_PleaseWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel_back_1
        '
        Me.panel_back_1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'panel_back_1.ClientArea
        '
        Me.panel_back_1.ClientArea.Controls.Add(Me.PanelTop)
        Me.panel_back_1.ClientArea.Controls.Add(Me.panel_back_2)
        Me.panel_back_1.ClientArea.Controls.Add(Me.Panel_Bottom)
        Me.panel_back_1.Location = New System.Drawing.Point(0, 0)
        Me.panel_back_1.Name = "panel_back_1"
        Me.panel_back_1.Size = New System.Drawing.Size(1024, 742)
        Me.panel_back_1.TabIndex = 1
        '
        'PanelTop
        '
        '
        'PanelTop.ClientArea
        '
        Me.PanelTop.ClientArea.Controls.Add(Me.PictureBox_BLUEPOS)
        Me.PanelTop.ClientArea.Controls.Add(Me.PictureBox_SUBMAIN)
        Me.PanelTop.ClientArea.Controls.Add(Me.lbl_ObjektType)
        Me.PanelTop.ClientArea.Controls.Add(Me.lbl_ObjektName)
        Me.PanelTop.ClientArea.Controls.Add(Me.lbl_stat_kontrolni_centar)
        Me.PanelTop.ClientArea.Controls.Add(Me.lbl_licence_expire)
        Me.PanelTop.Location = New System.Drawing.Point(12, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1000, 65)
        Me.PanelTop.TabIndex = 2
        '
        'PictureBox_BLUEPOS
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_BLUEPOS.Appearance = Appearance1
        Me.PictureBox_BLUEPOS.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox_BLUEPOS.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.PictureBox_BLUEPOS.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox_BLUEPOS.Name = "PictureBox_BLUEPOS"
        Me.PictureBox_BLUEPOS.Size = New System.Drawing.Size(230, 60)
        Me.PictureBox_BLUEPOS.TabIndex = 3
        '
        'PictureBox_SUBMAIN
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_SUBMAIN.Appearance = Appearance2
        Me.PictureBox_SUBMAIN.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox_SUBMAIN.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.PictureBox_SUBMAIN.Location = New System.Drawing.Point(930, 2)
        Me.PictureBox_SUBMAIN.Name = "PictureBox_SUBMAIN"
        Me.PictureBox_SUBMAIN.Size = New System.Drawing.Size(64, 30)
        Me.PictureBox_SUBMAIN.TabIndex = 4
        '
        'lbl_ObjektType
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance3.TextVAlignAsString = "Middle"
        Me.lbl_ObjektType.Appearance = Appearance3
        Me.lbl_ObjektType.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_ObjektType.Location = New System.Drawing.Point(236, 2)
        Me.lbl_ObjektType.Name = "lbl_ObjektType"
        Me.lbl_ObjektType.Size = New System.Drawing.Size(420, 30)
        Me.lbl_ObjektType.TabIndex = 5
        Me.lbl_ObjektType.Text = "Vrsta objekta"
        '
        'lbl_ObjektName
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.ForeColor = System.Drawing.Color.White
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance4.TextVAlignAsString = "Middle"
        Me.lbl_ObjektName.Appearance = Appearance4
        Me.lbl_ObjektName.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lbl_ObjektName.Location = New System.Drawing.Point(236, 33)
        Me.lbl_ObjektName.Name = "lbl_ObjektName"
        Me.lbl_ObjektName.Size = New System.Drawing.Size(420, 30)
        Me.lbl_ObjektName.TabIndex = 6
        Me.lbl_ObjektName.Text = "Naziv objekta"
        '
        'lbl_stat_kontrolni_centar
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance5.TextVAlignAsString = "Middle"
        Me.lbl_stat_kontrolni_centar.Appearance = Appearance5
        Me.lbl_stat_kontrolni_centar.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_stat_kontrolni_centar.Location = New System.Drawing.Point(662, 2)
        Me.lbl_stat_kontrolni_centar.Name = "lbl_stat_kontrolni_centar"
        Me.lbl_stat_kontrolni_centar.Size = New System.Drawing.Size(262, 30)
        Me.lbl_stat_kontrolni_centar.TabIndex = 7
        Me.lbl_stat_kontrolni_centar.Text = "KONTROLNI CENTAR"
        '
        'lbl_licence_expire
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance6.TextVAlignAsString = "Middle"
        Me.lbl_licence_expire.Appearance = Appearance6
        Me.lbl_licence_expire.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_licence_expire.Location = New System.Drawing.Point(662, 33)
        Me.lbl_licence_expire.Name = "lbl_licence_expire"
        Me.lbl_licence_expire.Size = New System.Drawing.Size(332, 28)
        Me.lbl_licence_expire.TabIndex = 8
        Me.lbl_licence_expire.Text = ""
        Me.lbl_licence_expire.Visible = False
        '
        'panel_back_2
        '
        '
        'panel_back_2.ClientArea
        '
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_Main)
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_OsnovniPodaci)
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_Pregledi)
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_Izvjestaji)
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_Skladiste)
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_Management)
        Me.panel_back_2.ClientArea.Controls.Add(Me.GroupBox_Servis)
        Me.panel_back_2.Location = New System.Drawing.Point(10, 65)
        Me.panel_back_2.Name = "panel_back_2"
        Me.panel_back_2.Size = New System.Drawing.Size(1004, 620)
        Me.panel_back_2.TabIndex = 9
        '
        'GroupBox_Main
        '
        Me.GroupBox_Main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Main.Controls.Add(Me.lbl_stat_3)
        Me.GroupBox_Main.Controls.Add(Me.lbl_BUSS_year)
        Me.GroupBox_Main.Controls.Add(Me.lbl_stat_4)
        Me.GroupBox_Main.Controls.Add(Me.lbl_u_sustavu_pdv)
        Me.GroupBox_Main.Controls.Add(Me.lbl_fiskalizacija_settings)
        Me.GroupBox_Main.Controls.Add(Me.lbl_certifikat_settings)
        Me.GroupBox_Main.Controls.Add(Me.lbl_nap_posl_prostor_settings)
        Me.GroupBox_Main.Controls.Add(Me.lbl_nap_uredaj_settings)
        Me.GroupBox_Main.Controls.Add(Me.lbl_nefiskal_racuni_info)
        Me.GroupBox_Main.Controls.Add(Me.lbl_nefiskal_napojnice_info)
        Me.GroupBox_Main.Controls.Add(Me.lbl_nefiskal_eracuni_info)
        Me.GroupBox_Main.Controls.Add(Me.btn_exit)
        Me.GroupBox_Main.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Main.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox_Main.Name = "GroupBox_Main"
        Me.GroupBox_Main.Size = New System.Drawing.Size(1004, 112)
        Me.GroupBox_Main.TabIndex = 10
        Me.GroupBox_Main.Text = "KONTROLNI CENTAR"
        '
        'lbl_stat_3
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance7.TextVAlignAsString = "Middle"
        Me.lbl_stat_3.Appearance = Appearance7
        Me.lbl_stat_3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lbl_stat_3.Location = New System.Drawing.Point(10, 22)
        Me.lbl_stat_3.Name = "lbl_stat_3"
        Me.lbl_stat_3.Size = New System.Drawing.Size(160, 22)
        Me.lbl_stat_3.TabIndex = 11
        Me.lbl_stat_3.Text = "Poslovna godina:"
        '
        'lbl_BUSS_year
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.ForeColor = System.Drawing.Color.White
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance8.TextVAlignAsString = "Middle"
        Me.lbl_BUSS_year.Appearance = Appearance8
        Me.lbl_BUSS_year.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_BUSS_year.Location = New System.Drawing.Point(170, 22)
        Me.lbl_BUSS_year.Name = "lbl_BUSS_year"
        Me.lbl_BUSS_year.Size = New System.Drawing.Size(80, 22)
        Me.lbl_BUSS_year.TabIndex = 12
        Me.lbl_BUSS_year.Text = "2000"
        '
        'lbl_stat_4
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance9.TextVAlignAsString = "Middle"
        Me.lbl_stat_4.Appearance = Appearance9
        Me.lbl_stat_4.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lbl_stat_4.Location = New System.Drawing.Point(10, 46)
        Me.lbl_stat_4.Name = "lbl_stat_4"
        Me.lbl_stat_4.Size = New System.Drawing.Size(160, 22)
        Me.lbl_stat_4.TabIndex = 13
        Me.lbl_stat_4.Text = "U sustavu PDV-a:"
        '
        'lbl_u_sustavu_pdv
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.ForeColor = System.Drawing.Color.White
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance10.TextVAlignAsString = "Middle"
        Me.lbl_u_sustavu_pdv.Appearance = Appearance10
        Me.lbl_u_sustavu_pdv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_u_sustavu_pdv.Location = New System.Drawing.Point(170, 46)
        Me.lbl_u_sustavu_pdv.Name = "lbl_u_sustavu_pdv"
        Me.lbl_u_sustavu_pdv.Size = New System.Drawing.Size(80, 22)
        Me.lbl_u_sustavu_pdv.TabIndex = 14
        Me.lbl_u_sustavu_pdv.Text = "DA"
        '
        'lbl_fiskalizacija_settings
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance11.TextVAlignAsString = "Middle"
        Me.lbl_fiskalizacija_settings.Appearance = Appearance11
        Me.lbl_fiskalizacija_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_fiskalizacija_settings.Location = New System.Drawing.Point(260, 22)
        Me.lbl_fiskalizacija_settings.Name = "lbl_fiskalizacija_settings"
        Me.lbl_fiskalizacija_settings.Size = New System.Drawing.Size(255, 20)
        Me.lbl_fiskalizacija_settings.TabIndex = 15
        Me.lbl_fiskalizacija_settings.Text = "Fiskalizacija:"
        '
        'lbl_certifikat_settings
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance12.TextVAlignAsString = "Middle"
        Me.lbl_certifikat_settings.Appearance = Appearance12
        Me.lbl_certifikat_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_certifikat_settings.Location = New System.Drawing.Point(260, 44)
        Me.lbl_certifikat_settings.Name = "lbl_certifikat_settings"
        Me.lbl_certifikat_settings.Size = New System.Drawing.Size(255, 20)
        Me.lbl_certifikat_settings.TabIndex = 16
        Me.lbl_certifikat_settings.Text = "Certifikat:"
        '
        'lbl_nap_posl_prostor_settings
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance13.TextVAlignAsString = "Middle"
        Me.lbl_nap_posl_prostor_settings.Appearance = Appearance13
        Me.lbl_nap_posl_prostor_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nap_posl_prostor_settings.Location = New System.Drawing.Point(520, 22)
        Me.lbl_nap_posl_prostor_settings.Name = "lbl_nap_posl_prostor_settings"
        Me.lbl_nap_posl_prostor_settings.Size = New System.Drawing.Size(255, 20)
        Me.lbl_nap_posl_prostor_settings.TabIndex = 17
        Me.lbl_nap_posl_prostor_settings.Text = "Posl. prostor:"
        '
        'lbl_nap_uredaj_settings
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.ForeColor = System.Drawing.Color.White
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance14.TextVAlignAsString = "Middle"
        Me.lbl_nap_uredaj_settings.Appearance = Appearance14
        Me.lbl_nap_uredaj_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nap_uredaj_settings.Location = New System.Drawing.Point(520, 44)
        Me.lbl_nap_uredaj_settings.Name = "lbl_nap_uredaj_settings"
        Me.lbl_nap_uredaj_settings.Size = New System.Drawing.Size(255, 20)
        Me.lbl_nap_uredaj_settings.TabIndex = 18
        Me.lbl_nap_uredaj_settings.Text = "Nap. uređaj:"
        '
        'lbl_nefiskal_racuni_info
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance15.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_racuni_info.Appearance = Appearance15
        Me.lbl_nefiskal_racuni_info.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nefiskal_racuni_info.Location = New System.Drawing.Point(10, 88)
        Me.lbl_nefiskal_racuni_info.Name = "lbl_nefiskal_racuni_info"
        Me.lbl_nefiskal_racuni_info.Size = New System.Drawing.Size(320, 18)
        Me.lbl_nefiskal_racuni_info.TabIndex = 19
        Me.lbl_nefiskal_racuni_info.Text = ""
        '
        'lbl_nefiskal_napojnice_info
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance16.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_napojnice_info.Appearance = Appearance16
        Me.lbl_nefiskal_napojnice_info.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nefiskal_napojnice_info.Location = New System.Drawing.Point(340, 88)
        Me.lbl_nefiskal_napojnice_info.Name = "lbl_nefiskal_napojnice_info"
        Me.lbl_nefiskal_napojnice_info.Size = New System.Drawing.Size(320, 18)
        Me.lbl_nefiskal_napojnice_info.TabIndex = 20
        Me.lbl_nefiskal_napojnice_info.Text = ""
        '
        'lbl_nefiskal_eracuni_info
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.TextHAlignAsString = "Center"
        Appearance17.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance17.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_eracuni_info.Appearance = Appearance17
        Me.lbl_nefiskal_eracuni_info.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nefiskal_eracuni_info.Location = New System.Drawing.Point(670, 88)
        Me.lbl_nefiskal_eracuni_info.Name = "lbl_nefiskal_eracuni_info"
        Me.lbl_nefiskal_eracuni_info.Size = New System.Drawing.Size(324, 18)
        Me.lbl_nefiskal_eracuni_info.TabIndex = 21
        Me.lbl_nefiskal_eracuni_info.Text = ""
        '
        'btn_exit
        '
        Me.btn_exit.AcceptsFocus = False
        Me.btn_exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.FontData.BoldAsString = "True"
        Me.btn_exit.Appearance = Appearance18
        Me.btn_exit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn_exit.Location = New System.Drawing.Point(784, 18)
        Me.btn_exit.Name = "btn_exit"
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_exit.PressedAppearance = Appearance19
        Me.btn_exit.Size = New System.Drawing.Size(210, 56)
        Me.btn_exit.TabIndex = 22
        Me.btn_exit.Text = "IZLAZ"
        Me.btn_exit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_OsnovniPodaci
        '
        Me.GroupBox_OsnovniPodaci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.udd_artikli)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_grupe_artikala)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_grupe_touch_screen)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_grupe_pdv)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_djelatnici)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_dobavljaci)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_tvrtke)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_narucitelji)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_mjesta_otpreme)
        Me.GroupBox_OsnovniPodaci.Controls.Add(Me.btn_osn_nacini_placanja)
        Me.GroupBox_OsnovniPodaci.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_OsnovniPodaci.Location = New System.Drawing.Point(0, 116)
        Me.GroupBox_OsnovniPodaci.Name = "GroupBox_OsnovniPodaci"
        Me.GroupBox_OsnovniPodaci.Size = New System.Drawing.Size(164, 504)
        Me.GroupBox_OsnovniPodaci.TabIndex = 23
        Me.GroupBox_OsnovniPodaci.Text = "OSNOVNI PODACI"
        '
        'udd_artikli
        '
        Me.udd_artikli.AcceptsFocus = False
        Me.udd_artikli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.FontData.BoldAsString = "True"
        Me.udd_artikli.Appearance = Appearance20
        Me.udd_artikli.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_artikli.Location = New System.Drawing.Point(8, 20)
        Me.udd_artikli.Name = "udd_artikli"
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_artikli.PressedAppearance = Appearance21
        Me.udd_artikli.Size = New System.Drawing.Size(148, 42)
        Me.udd_artikli.TabIndex = 24
        Me.udd_artikli.Text = "Artikli"
        Me.udd_artikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_grupe_artikala
        '
        Me.btn_osn_grupe_artikala.AcceptsFocus = False
        Me.btn_osn_grupe_artikala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.FontData.BoldAsString = "True"
        Me.btn_osn_grupe_artikala.Appearance = Appearance22
        Me.btn_osn_grupe_artikala.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_grupe_artikala.Location = New System.Drawing.Point(8, 68)
        Me.btn_osn_grupe_artikala.Name = "btn_osn_grupe_artikala"
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_grupe_artikala.PressedAppearance = Appearance23
        Me.btn_osn_grupe_artikala.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_grupe_artikala.TabIndex = 25
        Me.btn_osn_grupe_artikala.Text = "Grupe artikala"
        Me.btn_osn_grupe_artikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_grupe_touch_screen
        '
        Me.btn_osn_grupe_touch_screen.AcceptsFocus = False
        Me.btn_osn_grupe_touch_screen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.FontData.BoldAsString = "True"
        Me.btn_osn_grupe_touch_screen.Appearance = Appearance24
        Me.btn_osn_grupe_touch_screen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_grupe_touch_screen.Location = New System.Drawing.Point(8, 116)
        Me.btn_osn_grupe_touch_screen.Name = "btn_osn_grupe_touch_screen"
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_grupe_touch_screen.PressedAppearance = Appearance25
        Me.btn_osn_grupe_touch_screen.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_grupe_touch_screen.TabIndex = 26
        Me.btn_osn_grupe_touch_screen.Text = "Touch screen grupe"
        Me.btn_osn_grupe_touch_screen.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_grupe_pdv
        '
        Me.btn_osn_grupe_pdv.AcceptsFocus = False
        Me.btn_osn_grupe_pdv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.FontData.BoldAsString = "True"
        Me.btn_osn_grupe_pdv.Appearance = Appearance26
        Me.btn_osn_grupe_pdv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_grupe_pdv.Location = New System.Drawing.Point(8, 164)
        Me.btn_osn_grupe_pdv.Name = "btn_osn_grupe_pdv"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_grupe_pdv.PressedAppearance = Appearance27
        Me.btn_osn_grupe_pdv.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_grupe_pdv.TabIndex = 27
        Me.btn_osn_grupe_pdv.Text = "PDV grupe"
        Me.btn_osn_grupe_pdv.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_djelatnici
        '
        Me.btn_osn_djelatnici.AcceptsFocus = False
        Me.btn_osn_djelatnici.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.FontData.BoldAsString = "True"
        Me.btn_osn_djelatnici.Appearance = Appearance28
        Me.btn_osn_djelatnici.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_djelatnici.Location = New System.Drawing.Point(8, 212)
        Me.btn_osn_djelatnici.Name = "btn_osn_djelatnici"
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_djelatnici.PressedAppearance = Appearance29
        Me.btn_osn_djelatnici.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_djelatnici.TabIndex = 28
        Me.btn_osn_djelatnici.Text = "Djelatnici"
        Me.btn_osn_djelatnici.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_dobavljaci
        '
        Me.btn_osn_dobavljaci.AcceptsFocus = False
        Me.btn_osn_dobavljaci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.FontData.BoldAsString = "True"
        Me.btn_osn_dobavljaci.Appearance = Appearance30
        Me.btn_osn_dobavljaci.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_dobavljaci.Location = New System.Drawing.Point(8, 260)
        Me.btn_osn_dobavljaci.Name = "btn_osn_dobavljaci"
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_dobavljaci.PressedAppearance = Appearance31
        Me.btn_osn_dobavljaci.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_dobavljaci.TabIndex = 29
        Me.btn_osn_dobavljaci.Text = "Dobavljači"
        Me.btn_osn_dobavljaci.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_tvrtke
        '
        Me.btn_osn_tvrtke.AcceptsFocus = False
        Me.btn_osn_tvrtke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.FontData.BoldAsString = "True"
        Me.btn_osn_tvrtke.Appearance = Appearance32
        Me.btn_osn_tvrtke.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_tvrtke.Location = New System.Drawing.Point(8, 308)
        Me.btn_osn_tvrtke.Name = "btn_osn_tvrtke"
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_tvrtke.PressedAppearance = Appearance33
        Me.btn_osn_tvrtke.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_tvrtke.TabIndex = 30
        Me.btn_osn_tvrtke.Text = "Tvrtke"
        Me.btn_osn_tvrtke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_narucitelji
        '
        Me.btn_osn_narucitelji.AcceptsFocus = False
        Me.btn_osn_narucitelji.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.FontData.BoldAsString = "True"
        Me.btn_osn_narucitelji.Appearance = Appearance34
        Me.btn_osn_narucitelji.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_narucitelji.Location = New System.Drawing.Point(8, 356)
        Me.btn_osn_narucitelji.Name = "btn_osn_narucitelji"
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_narucitelji.PressedAppearance = Appearance35
        Me.btn_osn_narucitelji.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_narucitelji.TabIndex = 31
        Me.btn_osn_narucitelji.Text = "Naručitelji"
        Me.btn_osn_narucitelji.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_mjesta_otpreme
        '
        Me.btn_osn_mjesta_otpreme.AcceptsFocus = False
        Me.btn_osn_mjesta_otpreme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.FontData.BoldAsString = "True"
        Me.btn_osn_mjesta_otpreme.Appearance = Appearance36
        Me.btn_osn_mjesta_otpreme.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_mjesta_otpreme.Location = New System.Drawing.Point(8, 404)
        Me.btn_osn_mjesta_otpreme.Name = "btn_osn_mjesta_otpreme"
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_mjesta_otpreme.PressedAppearance = Appearance37
        Me.btn_osn_mjesta_otpreme.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_mjesta_otpreme.TabIndex = 32
        Me.btn_osn_mjesta_otpreme.Text = "Mjesta otpreme"
        Me.btn_osn_mjesta_otpreme.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_osn_nacini_placanja
        '
        Me.btn_osn_nacini_placanja.AcceptsFocus = False
        Me.btn_osn_nacini_placanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.FontData.BoldAsString = "True"
        Me.btn_osn_nacini_placanja.Appearance = Appearance38
        Me.btn_osn_nacini_placanja.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_osn_nacini_placanja.Location = New System.Drawing.Point(8, 452)
        Me.btn_osn_nacini_placanja.Name = "btn_osn_nacini_placanja"
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_osn_nacini_placanja.PressedAppearance = Appearance39
        Me.btn_osn_nacini_placanja.Size = New System.Drawing.Size(148, 42)
        Me.btn_osn_nacini_placanja.TabIndex = 33
        Me.btn_osn_nacini_placanja.Text = "Načini plaćanja"
        Me.btn_osn_nacini_placanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_Pregledi
        '
        Me.GroupBox_Pregledi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_svi_racuni)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_dnevna_lista)
        Me.GroupBox_Pregledi.Controls.Add(Me.udd_preg_racuni_radni)
        Me.GroupBox_Pregledi.Controls.Add(Me.udd_preg_detaljna_lista)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_posebna_lista)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_racuni_za_tvrtke)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_racuni_za_kred_kartice)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_racuni_za_nacin_placanja)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_racuni_za_pojed_tvrtke)
        Me.GroupBox_Pregledi.Controls.Add(Me.btn_preg_stornirani_racuni)
        Me.GroupBox_Pregledi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Pregledi.Location = New System.Drawing.Point(168, 116)
        Me.GroupBox_Pregledi.Name = "GroupBox_Pregledi"
        Me.GroupBox_Pregledi.Size = New System.Drawing.Size(164, 504)
        Me.GroupBox_Pregledi.TabIndex = 34
        Me.GroupBox_Pregledi.Text = "PREGLEDI"
        '
        'btn_preg_svi_racuni
        '
        Me.btn_preg_svi_racuni.AcceptsFocus = False
        Me.btn_preg_svi_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.FontData.BoldAsString = "True"
        Me.btn_preg_svi_racuni.Appearance = Appearance40
        Me.btn_preg_svi_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_svi_racuni.Location = New System.Drawing.Point(8, 20)
        Me.btn_preg_svi_racuni.Name = "btn_preg_svi_racuni"
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_svi_racuni.PressedAppearance = Appearance41
        Me.btn_preg_svi_racuni.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_svi_racuni.TabIndex = 35
        Me.btn_preg_svi_racuni.Text = "Svi računi"
        Me.btn_preg_svi_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_dnevna_lista
        '
        Me.btn_preg_dnevna_lista.AcceptsFocus = False
        Me.btn_preg_dnevna_lista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.FontData.BoldAsString = "True"
        Me.btn_preg_dnevna_lista.Appearance = Appearance42
        Me.btn_preg_dnevna_lista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_dnevna_lista.Location = New System.Drawing.Point(8, 68)
        Me.btn_preg_dnevna_lista.Name = "btn_preg_dnevna_lista"
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_dnevna_lista.PressedAppearance = Appearance43
        Me.btn_preg_dnevna_lista.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_dnevna_lista.TabIndex = 36
        Me.btn_preg_dnevna_lista.Text = "Dnevna lista računa"
        Me.btn_preg_dnevna_lista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_preg_racuni_radni
        '
        Me.udd_preg_racuni_radni.AcceptsFocus = False
        Me.udd_preg_racuni_radni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance44.FontData.BoldAsString = "True"
        Me.udd_preg_racuni_radni.Appearance = Appearance44
        Me.udd_preg_racuni_radni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_preg_racuni_radni.Location = New System.Drawing.Point(8, 116)
        Me.udd_preg_racuni_radni.Name = "udd_preg_racuni_radni"
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_preg_racuni_radni.PressedAppearance = Appearance45
        Me.udd_preg_racuni_radni.Size = New System.Drawing.Size(148, 42)
        Me.udd_preg_racuni_radni.TabIndex = 37
        Me.udd_preg_racuni_radni.Text = "Računi - fiskalizacija"
        Me.udd_preg_racuni_radni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_preg_detaljna_lista
        '
        Me.udd_preg_detaljna_lista.AcceptsFocus = False
        Me.udd_preg_detaljna_lista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.FontData.BoldAsString = "True"
        Me.udd_preg_detaljna_lista.Appearance = Appearance46
        Me.udd_preg_detaljna_lista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_preg_detaljna_lista.Location = New System.Drawing.Point(8, 164)
        Me.udd_preg_detaljna_lista.Name = "udd_preg_detaljna_lista"
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_preg_detaljna_lista.PressedAppearance = Appearance47
        Me.udd_preg_detaljna_lista.Size = New System.Drawing.Size(148, 42)
        Me.udd_preg_detaljna_lista.TabIndex = 38
        Me.udd_preg_detaljna_lista.Text = "Detaljna lista računa"
        Me.udd_preg_detaljna_lista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_posebna_lista
        '
        Me.btn_preg_posebna_lista.AcceptsFocus = False
        Me.btn_preg_posebna_lista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.FontData.BoldAsString = "True"
        Me.btn_preg_posebna_lista.Appearance = Appearance48
        Me.btn_preg_posebna_lista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_posebna_lista.Location = New System.Drawing.Point(8, 212)
        Me.btn_preg_posebna_lista.Name = "btn_preg_posebna_lista"
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_posebna_lista.PressedAppearance = Appearance49
        Me.btn_preg_posebna_lista.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_posebna_lista.TabIndex = 39
        Me.btn_preg_posebna_lista.Text = "Posebna lista računa"
        Me.btn_preg_posebna_lista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_racuni_za_tvrtke
        '
        Me.btn_preg_racuni_za_tvrtke.AcceptsFocus = False
        Me.btn_preg_racuni_za_tvrtke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance50.FontData.BoldAsString = "True"
        Me.btn_preg_racuni_za_tvrtke.Appearance = Appearance50
        Me.btn_preg_racuni_za_tvrtke.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_racuni_za_tvrtke.Location = New System.Drawing.Point(8, 260)
        Me.btn_preg_racuni_za_tvrtke.Name = "btn_preg_racuni_za_tvrtke"
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_racuni_za_tvrtke.PressedAppearance = Appearance51
        Me.btn_preg_racuni_za_tvrtke.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_racuni_za_tvrtke.TabIndex = 40
        Me.btn_preg_racuni_za_tvrtke.Text = "Računi za tvrtke"
        Me.btn_preg_racuni_za_tvrtke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_racuni_za_kred_kartice
        '
        Me.btn_preg_racuni_za_kred_kartice.AcceptsFocus = False
        Me.btn_preg_racuni_za_kred_kartice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.FontData.BoldAsString = "True"
        Me.btn_preg_racuni_za_kred_kartice.Appearance = Appearance52
        Me.btn_preg_racuni_za_kred_kartice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_racuni_za_kred_kartice.Location = New System.Drawing.Point(8, 308)
        Me.btn_preg_racuni_za_kred_kartice.Name = "btn_preg_racuni_za_kred_kartice"
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_racuni_za_kred_kartice.PressedAppearance = Appearance53
        Me.btn_preg_racuni_za_kred_kartice.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_racuni_za_kred_kartice.TabIndex = 41
        Me.btn_preg_racuni_za_kred_kartice.Text = "Računi za kartice"
        Me.btn_preg_racuni_za_kred_kartice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_racuni_za_nacin_placanja
        '
        Me.btn_preg_racuni_za_nacin_placanja.AcceptsFocus = False
        Me.btn_preg_racuni_za_nacin_placanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance54.FontData.BoldAsString = "True"
        Me.btn_preg_racuni_za_nacin_placanja.Appearance = Appearance54
        Me.btn_preg_racuni_za_nacin_placanja.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_racuni_za_nacin_placanja.Location = New System.Drawing.Point(8, 356)
        Me.btn_preg_racuni_za_nacin_placanja.Name = "btn_preg_racuni_za_nacin_placanja"
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_racuni_za_nacin_placanja.PressedAppearance = Appearance55
        Me.btn_preg_racuni_za_nacin_placanja.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_racuni_za_nacin_placanja.TabIndex = 42
        Me.btn_preg_racuni_za_nacin_placanja.Text = "Računi po plaćanju"
        Me.btn_preg_racuni_za_nacin_placanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_racuni_za_pojed_tvrtke
        '
        Me.btn_preg_racuni_za_pojed_tvrtke.AcceptsFocus = False
        Me.btn_preg_racuni_za_pojed_tvrtke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance56.FontData.BoldAsString = "True"
        Me.btn_preg_racuni_za_pojed_tvrtke.Appearance = Appearance56
        Me.btn_preg_racuni_za_pojed_tvrtke.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_racuni_za_pojed_tvrtke.Location = New System.Drawing.Point(8, 404)
        Me.btn_preg_racuni_za_pojed_tvrtke.Name = "btn_preg_racuni_za_pojed_tvrtke"
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_racuni_za_pojed_tvrtke.PressedAppearance = Appearance57
        Me.btn_preg_racuni_za_pojed_tvrtke.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_racuni_za_pojed_tvrtke.TabIndex = 43
        Me.btn_preg_racuni_za_pojed_tvrtke.Text = "Računi za tvrtku"
        Me.btn_preg_racuni_za_pojed_tvrtke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_preg_stornirani_racuni
        '
        Me.btn_preg_stornirani_racuni.AcceptsFocus = False
        Me.btn_preg_stornirani_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance58.FontData.BoldAsString = "True"
        Me.btn_preg_stornirani_racuni.Appearance = Appearance58
        Me.btn_preg_stornirani_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_preg_stornirani_racuni.Location = New System.Drawing.Point(8, 452)
        Me.btn_preg_stornirani_racuni.Name = "btn_preg_stornirani_racuni"
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_preg_stornirani_racuni.PressedAppearance = Appearance59
        Me.btn_preg_stornirani_racuni.Size = New System.Drawing.Size(148, 42)
        Me.btn_preg_stornirani_racuni.TabIndex = 44
        Me.btn_preg_stornirani_racuni.Text = "Stornirani računi"
        Me.btn_preg_stornirani_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_Izvjestaji
        '
        Me.GroupBox_Izvjestaji.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_fin_dnevno)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_fin_period)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_mat_dnevno)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_mat_period)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_dnevni_prometi)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_specific)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_napojnica)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.udd_izvj_prometa_i_napojnica)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.btn_izvj_ulazni_racuni)
        Me.GroupBox_Izvjestaji.Controls.Add(Me.btn_izvj_izlazni_racuni)
        Me.GroupBox_Izvjestaji.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Izvjestaji.Location = New System.Drawing.Point(336, 116)
        Me.GroupBox_Izvjestaji.Name = "GroupBox_Izvjestaji"
        Me.GroupBox_Izvjestaji.Size = New System.Drawing.Size(164, 504)
        Me.GroupBox_Izvjestaji.TabIndex = 45
        Me.GroupBox_Izvjestaji.Text = "IZVJEŠĆA"
        '
        'udd_izvj_fin_dnevno
        '
        Me.udd_izvj_fin_dnevno.AcceptsFocus = False
        Me.udd_izvj_fin_dnevno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance60.FontData.BoldAsString = "True"
        Me.udd_izvj_fin_dnevno.Appearance = Appearance60
        Me.udd_izvj_fin_dnevno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_fin_dnevno.Location = New System.Drawing.Point(8, 20)
        Me.udd_izvj_fin_dnevno.Name = "udd_izvj_fin_dnevno"
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_fin_dnevno.PressedAppearance = Appearance61
        Me.udd_izvj_fin_dnevno.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_fin_dnevno.TabIndex = 46
        Me.udd_izvj_fin_dnevno.Text = "Financijsko - dnevno"
        Me.udd_izvj_fin_dnevno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_fin_period
        '
        Me.udd_izvj_fin_period.AcceptsFocus = False
        Me.udd_izvj_fin_period.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance62.FontData.BoldAsString = "True"
        Me.udd_izvj_fin_period.Appearance = Appearance62
        Me.udd_izvj_fin_period.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_fin_period.Location = New System.Drawing.Point(8, 68)
        Me.udd_izvj_fin_period.Name = "udd_izvj_fin_period"
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_fin_period.PressedAppearance = Appearance63
        Me.udd_izvj_fin_period.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_fin_period.TabIndex = 47
        Me.udd_izvj_fin_period.Text = "Financijsko - period"
        Me.udd_izvj_fin_period.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_mat_dnevno
        '
        Me.udd_izvj_mat_dnevno.AcceptsFocus = False
        Me.udd_izvj_mat_dnevno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance64.FontData.BoldAsString = "True"
        Me.udd_izvj_mat_dnevno.Appearance = Appearance64
        Me.udd_izvj_mat_dnevno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_mat_dnevno.Location = New System.Drawing.Point(8, 116)
        Me.udd_izvj_mat_dnevno.Name = "udd_izvj_mat_dnevno"
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_mat_dnevno.PressedAppearance = Appearance65
        Me.udd_izvj_mat_dnevno.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_mat_dnevno.TabIndex = 48
        Me.udd_izvj_mat_dnevno.Text = "Materijalno - dnevno"
        Me.udd_izvj_mat_dnevno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_mat_period
        '
        Me.udd_izvj_mat_period.AcceptsFocus = False
        Me.udd_izvj_mat_period.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance66.FontData.BoldAsString = "True"
        Me.udd_izvj_mat_period.Appearance = Appearance66
        Me.udd_izvj_mat_period.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_mat_period.Location = New System.Drawing.Point(8, 164)
        Me.udd_izvj_mat_period.Name = "udd_izvj_mat_period"
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_mat_period.PressedAppearance = Appearance67
        Me.udd_izvj_mat_period.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_mat_period.TabIndex = 49
        Me.udd_izvj_mat_period.Text = "Materijalno - period"
        Me.udd_izvj_mat_period.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_dnevni_prometi
        '
        Me.udd_izvj_dnevni_prometi.AcceptsFocus = False
        Me.udd_izvj_dnevni_prometi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance68.FontData.BoldAsString = "True"
        Me.udd_izvj_dnevni_prometi.Appearance = Appearance68
        Me.udd_izvj_dnevni_prometi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_dnevni_prometi.Location = New System.Drawing.Point(8, 212)
        Me.udd_izvj_dnevni_prometi.Name = "udd_izvj_dnevni_prometi"
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_dnevni_prometi.PressedAppearance = Appearance69
        Me.udd_izvj_dnevni_prometi.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_dnevni_prometi.TabIndex = 50
        Me.udd_izvj_dnevni_prometi.Text = "Dnevni prometi"
        Me.udd_izvj_dnevni_prometi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_specific
        '
        Me.udd_izvj_specific.AcceptsFocus = False
        Me.udd_izvj_specific.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance70.FontData.BoldAsString = "True"
        Me.udd_izvj_specific.Appearance = Appearance70
        Me.udd_izvj_specific.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_specific.Location = New System.Drawing.Point(8, 260)
        Me.udd_izvj_specific.Name = "udd_izvj_specific"
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_specific.PressedAppearance = Appearance71
        Me.udd_izvj_specific.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_specific.TabIndex = 51
        Me.udd_izvj_specific.Text = "Specifična izvješća"
        Me.udd_izvj_specific.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_napojnica
        '
        Me.udd_izvj_napojnica.AcceptsFocus = False
        Me.udd_izvj_napojnica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance72.FontData.BoldAsString = "True"
        Me.udd_izvj_napojnica.Appearance = Appearance72
        Me.udd_izvj_napojnica.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_napojnica.Location = New System.Drawing.Point(8, 308)
        Me.udd_izvj_napojnica.Name = "udd_izvj_napojnica"
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_napojnica.PressedAppearance = Appearance73
        Me.udd_izvj_napojnica.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_napojnica.TabIndex = 52
        Me.udd_izvj_napojnica.Text = "Napojnice"
        Me.udd_izvj_napojnica.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_izvj_prometa_i_napojnica
        '
        Me.udd_izvj_prometa_i_napojnica.AcceptsFocus = False
        Me.udd_izvj_prometa_i_napojnica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance74.FontData.BoldAsString = "True"
        Me.udd_izvj_prometa_i_napojnica.Appearance = Appearance74
        Me.udd_izvj_prometa_i_napojnica.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_izvj_prometa_i_napojnica.Location = New System.Drawing.Point(8, 356)
        Me.udd_izvj_prometa_i_napojnica.Name = "udd_izvj_prometa_i_napojnica"
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_izvj_prometa_i_napojnica.PressedAppearance = Appearance75
        Me.udd_izvj_prometa_i_napojnica.Size = New System.Drawing.Size(148, 42)
        Me.udd_izvj_prometa_i_napojnica.TabIndex = 53
        Me.udd_izvj_prometa_i_napojnica.Text = "Promet i napojnice"
        Me.udd_izvj_prometa_i_napojnica.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_izvj_ulazni_racuni
        '
        Me.btn_izvj_ulazni_racuni.AcceptsFocus = False
        Me.btn_izvj_ulazni_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance76.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance76.FontData.BoldAsString = "True"
        Me.btn_izvj_ulazni_racuni.Appearance = Appearance76
        Me.btn_izvj_ulazni_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_izvj_ulazni_racuni.Location = New System.Drawing.Point(8, 404)
        Me.btn_izvj_ulazni_racuni.Name = "btn_izvj_ulazni_racuni"
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_izvj_ulazni_racuni.PressedAppearance = Appearance77
        Me.btn_izvj_ulazni_racuni.Size = New System.Drawing.Size(148, 42)
        Me.btn_izvj_ulazni_racuni.TabIndex = 54
        Me.btn_izvj_ulazni_racuni.Text = "Knjiga ulaznih računa"
        Me.btn_izvj_ulazni_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_izvj_izlazni_racuni
        '
        Me.btn_izvj_izlazni_racuni.AcceptsFocus = False
        Me.btn_izvj_izlazni_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance78.FontData.BoldAsString = "True"
        Me.btn_izvj_izlazni_racuni.Appearance = Appearance78
        Me.btn_izvj_izlazni_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_izvj_izlazni_racuni.Location = New System.Drawing.Point(8, 452)
        Me.btn_izvj_izlazni_racuni.Name = "btn_izvj_izlazni_racuni"
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_izvj_izlazni_racuni.PressedAppearance = Appearance79
        Me.btn_izvj_izlazni_racuni.Size = New System.Drawing.Size(148, 42)
        Me.btn_izvj_izlazni_racuni.TabIndex = 55
        Me.btn_izvj_izlazni_racuni.Text = "Knjiga izlaznih računa"
        Me.btn_izvj_izlazni_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_Skladiste
        '
        Me.GroupBox_Skladiste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_primke)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_izdatnice)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_inventura)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_narudzbenice)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_kalkulacija_cijena)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_stanje_osnovno)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_stanje_detaljno)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_izvjestaji)
        Me.GroupBox_Skladiste.Controls.Add(Me.udd_sklad_alati)
        Me.GroupBox_Skladiste.Controls.Add(Me.btn_sklad_pocetno_stanje)
        Me.GroupBox_Skladiste.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Skladiste.Location = New System.Drawing.Point(504, 116)
        Me.GroupBox_Skladiste.Name = "GroupBox_Skladiste"
        Me.GroupBox_Skladiste.Size = New System.Drawing.Size(164, 504)
        Me.GroupBox_Skladiste.TabIndex = 56
        Me.GroupBox_Skladiste.Text = "SKLADIŠTE"
        '
        'udd_sklad_primke
        '
        Me.udd_sklad_primke.AcceptsFocus = False
        Me.udd_sklad_primke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance80.FontData.BoldAsString = "True"
        Me.udd_sklad_primke.Appearance = Appearance80
        Me.udd_sklad_primke.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_primke.Location = New System.Drawing.Point(8, 20)
        Me.udd_sklad_primke.Name = "udd_sklad_primke"
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_primke.PressedAppearance = Appearance81
        Me.udd_sklad_primke.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_primke.TabIndex = 57
        Me.udd_sklad_primke.Text = "Primke"
        Me.udd_sklad_primke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_izdatnice
        '
        Me.udd_sklad_izdatnice.AcceptsFocus = False
        Me.udd_sklad_izdatnice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance82.FontData.BoldAsString = "True"
        Me.udd_sklad_izdatnice.Appearance = Appearance82
        Me.udd_sklad_izdatnice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_izdatnice.Location = New System.Drawing.Point(8, 68)
        Me.udd_sklad_izdatnice.Name = "udd_sklad_izdatnice"
        Appearance83.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_izdatnice.PressedAppearance = Appearance83
        Me.udd_sklad_izdatnice.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_izdatnice.TabIndex = 58
        Me.udd_sklad_izdatnice.Text = "Izdatnice"
        Me.udd_sklad_izdatnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_inventura
        '
        Me.udd_sklad_inventura.AcceptsFocus = False
        Me.udd_sklad_inventura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance84.FontData.BoldAsString = "True"
        Me.udd_sklad_inventura.Appearance = Appearance84
        Me.udd_sklad_inventura.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_inventura.Location = New System.Drawing.Point(8, 116)
        Me.udd_sklad_inventura.Name = "udd_sklad_inventura"
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_inventura.PressedAppearance = Appearance85
        Me.udd_sklad_inventura.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_inventura.TabIndex = 59
        Me.udd_sklad_inventura.Text = "Inventura"
        Me.udd_sklad_inventura.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_narudzbenice
        '
        Me.udd_sklad_narudzbenice.AcceptsFocus = False
        Me.udd_sklad_narudzbenice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance86.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance86.FontData.BoldAsString = "True"
        Me.udd_sklad_narudzbenice.Appearance = Appearance86
        Me.udd_sklad_narudzbenice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_narudzbenice.Location = New System.Drawing.Point(8, 164)
        Me.udd_sklad_narudzbenice.Name = "udd_sklad_narudzbenice"
        Appearance87.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_narudzbenice.PressedAppearance = Appearance87
        Me.udd_sklad_narudzbenice.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_narudzbenice.TabIndex = 60
        Me.udd_sklad_narudzbenice.Text = "Narudžbenice"
        Me.udd_sklad_narudzbenice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_kalkulacija_cijena
        '
        Me.udd_sklad_kalkulacija_cijena.AcceptsFocus = False
        Me.udd_sklad_kalkulacija_cijena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance88.FontData.BoldAsString = "True"
        Me.udd_sklad_kalkulacija_cijena.Appearance = Appearance88
        Me.udd_sklad_kalkulacija_cijena.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_kalkulacija_cijena.Location = New System.Drawing.Point(8, 212)
        Me.udd_sklad_kalkulacija_cijena.Name = "udd_sklad_kalkulacija_cijena"
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_kalkulacija_cijena.PressedAppearance = Appearance89
        Me.udd_sklad_kalkulacija_cijena.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_kalkulacija_cijena.TabIndex = 61
        Me.udd_sklad_kalkulacija_cijena.Text = "Kalkulacija cijena"
        Me.udd_sklad_kalkulacija_cijena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_stanje_osnovno
        '
        Me.udd_sklad_stanje_osnovno.AcceptsFocus = False
        Me.udd_sklad_stanje_osnovno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance90.FontData.BoldAsString = "True"
        Me.udd_sklad_stanje_osnovno.Appearance = Appearance90
        Me.udd_sklad_stanje_osnovno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_stanje_osnovno.Location = New System.Drawing.Point(8, 260)
        Me.udd_sklad_stanje_osnovno.Name = "udd_sklad_stanje_osnovno"
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_stanje_osnovno.PressedAppearance = Appearance91
        Me.udd_sklad_stanje_osnovno.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_stanje_osnovno.TabIndex = 62
        Me.udd_sklad_stanje_osnovno.Text = "Stanje - osnovno"
        Me.udd_sklad_stanje_osnovno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_stanje_detaljno
        '
        Me.udd_sklad_stanje_detaljno.AcceptsFocus = False
        Me.udd_sklad_stanje_detaljno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance92.FontData.BoldAsString = "True"
        Me.udd_sklad_stanje_detaljno.Appearance = Appearance92
        Me.udd_sklad_stanje_detaljno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_stanje_detaljno.Location = New System.Drawing.Point(8, 308)
        Me.udd_sklad_stanje_detaljno.Name = "udd_sklad_stanje_detaljno"
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_stanje_detaljno.PressedAppearance = Appearance93
        Me.udd_sklad_stanje_detaljno.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_stanje_detaljno.TabIndex = 63
        Me.udd_sklad_stanje_detaljno.Text = "Stanje - detaljno"
        Me.udd_sklad_stanje_detaljno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_izvjestaji
        '
        Me.udd_sklad_izvjestaji.AcceptsFocus = False
        Me.udd_sklad_izvjestaji.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance94.FontData.BoldAsString = "True"
        Me.udd_sklad_izvjestaji.Appearance = Appearance94
        Me.udd_sklad_izvjestaji.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_izvjestaji.Location = New System.Drawing.Point(8, 356)
        Me.udd_sklad_izvjestaji.Name = "udd_sklad_izvjestaji"
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_izvjestaji.PressedAppearance = Appearance95
        Me.udd_sklad_izvjestaji.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_izvjestaji.TabIndex = 64
        Me.udd_sklad_izvjestaji.Text = "Izvješća skladišta"
        Me.udd_sklad_izvjestaji.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_sklad_alati
        '
        Me.udd_sklad_alati.AcceptsFocus = False
        Me.udd_sklad_alati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance96.FontData.BoldAsString = "True"
        Me.udd_sklad_alati.Appearance = Appearance96
        Me.udd_sklad_alati.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_sklad_alati.Location = New System.Drawing.Point(8, 404)
        Me.udd_sklad_alati.Name = "udd_sklad_alati"
        Appearance97.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_sklad_alati.PressedAppearance = Appearance97
        Me.udd_sklad_alati.Size = New System.Drawing.Size(148, 42)
        Me.udd_sklad_alati.TabIndex = 65
        Me.udd_sklad_alati.Text = "Alati skladišta"
        Me.udd_sklad_alati.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_sklad_pocetno_stanje
        '
        Me.btn_sklad_pocetno_stanje.AcceptsFocus = False
        Me.btn_sklad_pocetno_stanje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance98.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance98.FontData.BoldAsString = "True"
        Me.btn_sklad_pocetno_stanje.Appearance = Appearance98
        Me.btn_sklad_pocetno_stanje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_sklad_pocetno_stanje.Location = New System.Drawing.Point(8, 452)
        Me.btn_sklad_pocetno_stanje.Name = "btn_sklad_pocetno_stanje"
        Appearance99.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_sklad_pocetno_stanje.PressedAppearance = Appearance99
        Me.btn_sklad_pocetno_stanje.Size = New System.Drawing.Size(148, 42)
        Me.btn_sklad_pocetno_stanje.TabIndex = 66
        Me.btn_sklad_pocetno_stanje.Text = "Početno stanje"
        Me.btn_sklad_pocetno_stanje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_Management
        '
        Me.GroupBox_Management.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Management.Controls.Add(Me.udd_manag_ured_racuni)
        Me.GroupBox_Management.Controls.Add(Me.udd_manag_e_racuni)
        Me.GroupBox_Management.Controls.Add(Me.udd_manag_fisk_racuni)
        Me.GroupBox_Management.Controls.Add(Me.udd_manag_fisk_napojnice)
        Me.GroupBox_Management.Controls.Add(Me.udd_manag_ponude)
        Me.GroupBox_Management.Controls.Add(Me.udd_manag_napojnice)
        Me.GroupBox_Management.Controls.Add(Me.btn_manag_CJENIK)
        Me.GroupBox_Management.Controls.Add(Me.btn_manag_NALJEPNICE_ISPIS)
        Me.GroupBox_Management.Controls.Add(Me.btn_manag_TEMP4)
        Me.GroupBox_Management.Controls.Add(Me.btn_manag_TEMP5)
        Me.GroupBox_Management.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Management.Location = New System.Drawing.Point(672, 116)
        Me.GroupBox_Management.Name = "GroupBox_Management"
        Me.GroupBox_Management.Size = New System.Drawing.Size(164, 504)
        Me.GroupBox_Management.TabIndex = 67
        Me.GroupBox_Management.Text = "MANAGEMENT"
        '
        'udd_manag_ured_racuni
        '
        Me.udd_manag_ured_racuni.AcceptsFocus = False
        Me.udd_manag_ured_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance100.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance100.FontData.BoldAsString = "True"
        Me.udd_manag_ured_racuni.Appearance = Appearance100
        Me.udd_manag_ured_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_manag_ured_racuni.Location = New System.Drawing.Point(8, 20)
        Me.udd_manag_ured_racuni.Name = "udd_manag_ured_racuni"
        Appearance101.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_manag_ured_racuni.PressedAppearance = Appearance101
        Me.udd_manag_ured_racuni.Size = New System.Drawing.Size(148, 42)
        Me.udd_manag_ured_racuni.TabIndex = 68
        Me.udd_manag_ured_racuni.Text = "Uređivanje računa"
        Me.udd_manag_ured_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_manag_e_racuni
        '
        Me.udd_manag_e_racuni.AcceptsFocus = False
        Me.udd_manag_e_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance102.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance102.FontData.BoldAsString = "True"
        Me.udd_manag_e_racuni.Appearance = Appearance102
        Me.udd_manag_e_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_manag_e_racuni.Location = New System.Drawing.Point(8, 68)
        Me.udd_manag_e_racuni.Name = "udd_manag_e_racuni"
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_manag_e_racuni.PressedAppearance = Appearance103
        Me.udd_manag_e_racuni.Size = New System.Drawing.Size(148, 42)
        Me.udd_manag_e_racuni.TabIndex = 69
        Me.udd_manag_e_racuni.Text = "E-računi"
        Me.udd_manag_e_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_manag_fisk_racuni
        '
        Me.udd_manag_fisk_racuni.AcceptsFocus = False
        Me.udd_manag_fisk_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance104.FontData.BoldAsString = "True"
        Me.udd_manag_fisk_racuni.Appearance = Appearance104
        Me.udd_manag_fisk_racuni.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_manag_fisk_racuni.Location = New System.Drawing.Point(8, 116)
        Me.udd_manag_fisk_racuni.Name = "udd_manag_fisk_racuni"
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_manag_fisk_racuni.PressedAppearance = Appearance105
        Me.udd_manag_fisk_racuni.Size = New System.Drawing.Size(148, 42)
        Me.udd_manag_fisk_racuni.TabIndex = 70
        Me.udd_manag_fisk_racuni.Text = "Fiskalizacija računa"
        Me.udd_manag_fisk_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_manag_fisk_napojnice
        '
        Me.udd_manag_fisk_napojnice.AcceptsFocus = False
        Me.udd_manag_fisk_napojnice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance106.FontData.BoldAsString = "True"
        Me.udd_manag_fisk_napojnice.Appearance = Appearance106
        Me.udd_manag_fisk_napojnice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_manag_fisk_napojnice.Location = New System.Drawing.Point(8, 164)
        Me.udd_manag_fisk_napojnice.Name = "udd_manag_fisk_napojnice"
        Appearance107.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_manag_fisk_napojnice.PressedAppearance = Appearance107
        Me.udd_manag_fisk_napojnice.Size = New System.Drawing.Size(148, 42)
        Me.udd_manag_fisk_napojnice.TabIndex = 71
        Me.udd_manag_fisk_napojnice.Text = "Fiskalizacija napojnica"
        Me.udd_manag_fisk_napojnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_manag_ponude
        '
        Me.udd_manag_ponude.AcceptsFocus = False
        Me.udd_manag_ponude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance108.FontData.BoldAsString = "True"
        Me.udd_manag_ponude.Appearance = Appearance108
        Me.udd_manag_ponude.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_manag_ponude.Location = New System.Drawing.Point(8, 212)
        Me.udd_manag_ponude.Name = "udd_manag_ponude"
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_manag_ponude.PressedAppearance = Appearance109
        Me.udd_manag_ponude.Size = New System.Drawing.Size(148, 42)
        Me.udd_manag_ponude.TabIndex = 72
        Me.udd_manag_ponude.Text = "Ponude"
        Me.udd_manag_ponude.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_manag_napojnice
        '
        Me.udd_manag_napojnice.AcceptsFocus = False
        Me.udd_manag_napojnice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance110.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance110.FontData.BoldAsString = "True"
        Me.udd_manag_napojnice.Appearance = Appearance110
        Me.udd_manag_napojnice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_manag_napojnice.Location = New System.Drawing.Point(8, 260)
        Me.udd_manag_napojnice.Name = "udd_manag_napojnice"
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_manag_napojnice.PressedAppearance = Appearance111
        Me.udd_manag_napojnice.Size = New System.Drawing.Size(148, 42)
        Me.udd_manag_napojnice.TabIndex = 73
        Me.udd_manag_napojnice.Text = "Napojnice"
        Me.udd_manag_napojnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_manag_CJENIK
        '
        Me.btn_manag_CJENIK.AcceptsFocus = False
        Me.btn_manag_CJENIK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance112.FontData.BoldAsString = "True"
        Me.btn_manag_CJENIK.Appearance = Appearance112
        Me.btn_manag_CJENIK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_manag_CJENIK.Location = New System.Drawing.Point(8, 308)
        Me.btn_manag_CJENIK.Name = "btn_manag_CJENIK"
        Appearance113.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_manag_CJENIK.PressedAppearance = Appearance113
        Me.btn_manag_CJENIK.Size = New System.Drawing.Size(148, 42)
        Me.btn_manag_CJENIK.TabIndex = 74
        Me.btn_manag_CJENIK.Text = "Cjenik"
        Me.btn_manag_CJENIK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_manag_NALJEPNICE_ISPIS
        '
        Me.btn_manag_NALJEPNICE_ISPIS.AcceptsFocus = False
        Me.btn_manag_NALJEPNICE_ISPIS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance114.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance114.FontData.BoldAsString = "True"
        Me.btn_manag_NALJEPNICE_ISPIS.Appearance = Appearance114
        Me.btn_manag_NALJEPNICE_ISPIS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_manag_NALJEPNICE_ISPIS.Location = New System.Drawing.Point(8, 356)
        Me.btn_manag_NALJEPNICE_ISPIS.Name = "btn_manag_NALJEPNICE_ISPIS"
        Appearance115.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_manag_NALJEPNICE_ISPIS.PressedAppearance = Appearance115
        Me.btn_manag_NALJEPNICE_ISPIS.Size = New System.Drawing.Size(148, 42)
        Me.btn_manag_NALJEPNICE_ISPIS.TabIndex = 75
        Me.btn_manag_NALJEPNICE_ISPIS.Text = "Ispis naljepnica"
        Me.btn_manag_NALJEPNICE_ISPIS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_manag_TEMP4
        '
        Me.btn_manag_TEMP4.AcceptsFocus = False
        Me.btn_manag_TEMP4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance116.FontData.BoldAsString = "True"
        Me.btn_manag_TEMP4.Appearance = Appearance116
        Me.btn_manag_TEMP4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_manag_TEMP4.Location = New System.Drawing.Point(8, 404)
        Me.btn_manag_TEMP4.Name = "btn_manag_TEMP4"
        Appearance117.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_manag_TEMP4.PressedAppearance = Appearance117
        Me.btn_manag_TEMP4.Size = New System.Drawing.Size(148, 42)
        Me.btn_manag_TEMP4.TabIndex = 76
        Me.btn_manag_TEMP4.Text = "Eksterni sustavi"
        Me.btn_manag_TEMP4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_manag_TEMP5
        '
        Me.btn_manag_TEMP5.AcceptsFocus = False
        Me.btn_manag_TEMP5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance118.FontData.BoldAsString = "True"
        Me.btn_manag_TEMP5.Appearance = Appearance118
        Me.btn_manag_TEMP5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_manag_TEMP5.Location = New System.Drawing.Point(8, 452)
        Me.btn_manag_TEMP5.Name = "btn_manag_TEMP5"
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_manag_TEMP5.PressedAppearance = Appearance119
        Me.btn_manag_TEMP5.Size = New System.Drawing.Size(148, 42)
        Me.btn_manag_TEMP5.TabIndex = 77
        Me.btn_manag_TEMP5.Text = "Servis administratora"
        Me.btn_manag_TEMP5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_Servis
        '
        Me.GroupBox_Servis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Servis.Controls.Add(Me.udd_ser_podesavanje)
        Me.GroupBox_Servis.Controls.Add(Me.udd_ser_ext_sustavi)
        Me.GroupBox_Servis.Controls.Add(Me.udd_ser_baza_podataka)
        Me.GroupBox_Servis.Controls.Add(Me.udd_ser_auto_zadaci)
        Me.GroupBox_Servis.Controls.Add(Me.udd_ser_info)
        Me.GroupBox_Servis.Controls.Add(Me.btn_ser_administrators)
        Me.GroupBox_Servis.Controls.Add(Me.btn_ser_poslovna_godina)
        Me.GroupBox_Servis.Controls.Add(Me.btn_ser_log)
        Me.GroupBox_Servis.Controls.Add(Me.btn_ser_pokretanje_programa)
        Me.GroupBox_Servis.Controls.Add(Me.btn_ser_dnevni_polog)
        Me.GroupBox_Servis.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_Servis.Location = New System.Drawing.Point(840, 116)
        Me.GroupBox_Servis.Name = "GroupBox_Servis"
        Me.GroupBox_Servis.Size = New System.Drawing.Size(164, 504)
        Me.GroupBox_Servis.TabIndex = 78
        Me.GroupBox_Servis.Text = "SERVIS"
        '
        'udd_ser_podesavanje
        '
        Me.udd_ser_podesavanje.AcceptsFocus = False
        Me.udd_ser_podesavanje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance120.FontData.BoldAsString = "True"
        Me.udd_ser_podesavanje.Appearance = Appearance120
        Me.udd_ser_podesavanje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_ser_podesavanje.Location = New System.Drawing.Point(8, 20)
        Me.udd_ser_podesavanje.Name = "udd_ser_podesavanje"
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_ser_podesavanje.PressedAppearance = Appearance121
        Me.udd_ser_podesavanje.Size = New System.Drawing.Size(148, 42)
        Me.udd_ser_podesavanje.TabIndex = 79
        Me.udd_ser_podesavanje.Text = "Postavke programa"
        Me.udd_ser_podesavanje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_ser_ext_sustavi
        '
        Me.udd_ser_ext_sustavi.AcceptsFocus = False
        Me.udd_ser_ext_sustavi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance122.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance122.FontData.BoldAsString = "True"
        Me.udd_ser_ext_sustavi.Appearance = Appearance122
        Me.udd_ser_ext_sustavi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_ser_ext_sustavi.Location = New System.Drawing.Point(8, 68)
        Me.udd_ser_ext_sustavi.Name = "udd_ser_ext_sustavi"
        Appearance123.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_ser_ext_sustavi.PressedAppearance = Appearance123
        Me.udd_ser_ext_sustavi.Size = New System.Drawing.Size(148, 42)
        Me.udd_ser_ext_sustavi.TabIndex = 80
        Me.udd_ser_ext_sustavi.Text = "Eksterni sustavi"
        Me.udd_ser_ext_sustavi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_ser_baza_podataka
        '
        Me.udd_ser_baza_podataka.AcceptsFocus = False
        Me.udd_ser_baza_podataka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance124.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance124.FontData.BoldAsString = "True"
        Me.udd_ser_baza_podataka.Appearance = Appearance124
        Me.udd_ser_baza_podataka.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_ser_baza_podataka.Location = New System.Drawing.Point(8, 116)
        Me.udd_ser_baza_podataka.Name = "udd_ser_baza_podataka"
        Appearance125.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_ser_baza_podataka.PressedAppearance = Appearance125
        Me.udd_ser_baza_podataka.Size = New System.Drawing.Size(148, 42)
        Me.udd_ser_baza_podataka.TabIndex = 81
        Me.udd_ser_baza_podataka.Text = "Baza podataka"
        Me.udd_ser_baza_podataka.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_ser_auto_zadaci
        '
        Me.udd_ser_auto_zadaci.AcceptsFocus = False
        Me.udd_ser_auto_zadaci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance126.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance126.FontData.BoldAsString = "True"
        Me.udd_ser_auto_zadaci.Appearance = Appearance126
        Me.udd_ser_auto_zadaci.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_ser_auto_zadaci.Location = New System.Drawing.Point(8, 164)
        Me.udd_ser_auto_zadaci.Name = "udd_ser_auto_zadaci"
        Appearance127.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_ser_auto_zadaci.PressedAppearance = Appearance127
        Me.udd_ser_auto_zadaci.Size = New System.Drawing.Size(148, 42)
        Me.udd_ser_auto_zadaci.TabIndex = 82
        Me.udd_ser_auto_zadaci.Text = "Automatski zadaci"
        Me.udd_ser_auto_zadaci.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'udd_ser_info
        '
        Me.udd_ser_info.AcceptsFocus = False
        Me.udd_ser_info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance128.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance128.FontData.BoldAsString = "True"
        Me.udd_ser_info.Appearance = Appearance128
        Me.udd_ser_info.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.udd_ser_info.Location = New System.Drawing.Point(8, 212)
        Me.udd_ser_info.Name = "udd_ser_info"
        Appearance129.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.udd_ser_info.PressedAppearance = Appearance129
        Me.udd_ser_info.Size = New System.Drawing.Size(148, 42)
        Me.udd_ser_info.TabIndex = 83
        Me.udd_ser_info.Text = "Informacije"
        Me.udd_ser_info.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_ser_administrators
        '
        Me.btn_ser_administrators.AcceptsFocus = False
        Me.btn_ser_administrators.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance130.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance130.FontData.BoldAsString = "True"
        Me.btn_ser_administrators.Appearance = Appearance130
        Me.btn_ser_administrators.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_ser_administrators.Location = New System.Drawing.Point(8, 260)
        Me.btn_ser_administrators.Name = "btn_ser_administrators"
        Appearance131.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_ser_administrators.PressedAppearance = Appearance131
        Me.btn_ser_administrators.Size = New System.Drawing.Size(148, 42)
        Me.btn_ser_administrators.TabIndex = 84
        Me.btn_ser_administrators.Text = "Administratori"
        Me.btn_ser_administrators.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_ser_poslovna_godina
        '
        Me.btn_ser_poslovna_godina.AcceptsFocus = False
        Me.btn_ser_poslovna_godina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance132.FontData.BoldAsString = "True"
        Me.btn_ser_poslovna_godina.Appearance = Appearance132
        Me.btn_ser_poslovna_godina.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_ser_poslovna_godina.Location = New System.Drawing.Point(8, 308)
        Me.btn_ser_poslovna_godina.Name = "btn_ser_poslovna_godina"
        Appearance133.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_ser_poslovna_godina.PressedAppearance = Appearance133
        Me.btn_ser_poslovna_godina.Size = New System.Drawing.Size(148, 42)
        Me.btn_ser_poslovna_godina.TabIndex = 85
        Me.btn_ser_poslovna_godina.Text = "Poslovna godina"
        Me.btn_ser_poslovna_godina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_ser_log
        '
        Me.btn_ser_log.AcceptsFocus = False
        Me.btn_ser_log.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance134.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance134.FontData.BoldAsString = "True"
        Me.btn_ser_log.Appearance = Appearance134
        Me.btn_ser_log.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_ser_log.Location = New System.Drawing.Point(8, 356)
        Me.btn_ser_log.Name = "btn_ser_log"
        Appearance135.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_ser_log.PressedAppearance = Appearance135
        Me.btn_ser_log.Size = New System.Drawing.Size(148, 42)
        Me.btn_ser_log.TabIndex = 86
        Me.btn_ser_log.Text = "Povijest aktivnosti"
        Me.btn_ser_log.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_ser_pokretanje_programa
        '
        Me.btn_ser_pokretanje_programa.AcceptsFocus = False
        Me.btn_ser_pokretanje_programa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance136.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance136.FontData.BoldAsString = "True"
        Me.btn_ser_pokretanje_programa.Appearance = Appearance136
        Me.btn_ser_pokretanje_programa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_ser_pokretanje_programa.Location = New System.Drawing.Point(8, 404)
        Me.btn_ser_pokretanje_programa.Name = "btn_ser_pokretanje_programa"
        Appearance137.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_ser_pokretanje_programa.PressedAppearance = Appearance137
        Me.btn_ser_pokretanje_programa.Size = New System.Drawing.Size(148, 42)
        Me.btn_ser_pokretanje_programa.TabIndex = 87
        Me.btn_ser_pokretanje_programa.Text = "Pokretanje programa"
        Me.btn_ser_pokretanje_programa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_ser_dnevni_polog
        '
        Me.btn_ser_dnevni_polog.AcceptsFocus = False
        Me.btn_ser_dnevni_polog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance138.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance138.FontData.BoldAsString = "True"
        Me.btn_ser_dnevni_polog.Appearance = Appearance138
        Me.btn_ser_dnevni_polog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btn_ser_dnevni_polog.Location = New System.Drawing.Point(8, 452)
        Me.btn_ser_dnevni_polog.Name = "btn_ser_dnevni_polog"
        Appearance139.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_ser_dnevni_polog.PressedAppearance = Appearance139
        Me.btn_ser_dnevni_polog.Size = New System.Drawing.Size(148, 42)
        Me.btn_ser_dnevni_polog.TabIndex = 88
        Me.btn_ser_dnevni_polog.Text = "Dnevni polog"
        Me.btn_ser_dnevni_polog.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'Panel_Bottom.ClientArea
        '
        Me.Panel_Bottom.ClientArea.Controls.Add(Me.PanelBottom_PleaseWait)
        Me.Panel_Bottom.ClientArea.Controls.Add(Me.lbl_plavo1)
        Me.Panel_Bottom.ClientArea.Controls.Add(Me.lbl_plavo2)
        Me.Panel_Bottom.ClientArea.Controls.Add(Me.lbl_time)
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 692)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(1024, 50)
        Me.Panel_Bottom.TabIndex = 89
        '
        'PanelBottom_PleaseWait
        '
        '
        'PanelBottom_PleaseWait.ClientArea
        '
        Me.PanelBottom_PleaseWait.ClientArea.Controls.Add(Me.picBox_PleaseWait)
        Me.PanelBottom_PleaseWait.ClientArea.Controls.Add(Me.lbl_pleaseWait)
        Me.PanelBottom_PleaseWait.Location = New System.Drawing.Point(332, 0)
        Me.PanelBottom_PleaseWait.Name = "PanelBottom_PleaseWait"
        Me.PanelBottom_PleaseWait.Size = New System.Drawing.Size(360, 50)
        Me.PanelBottom_PleaseWait.TabIndex = 90
        Me.PanelBottom_PleaseWait.Visible = False
        '
        'picBox_PleaseWait
        '
        Me.picBox_PleaseWait.BackColor = System.Drawing.Color.Transparent
        Me.picBox_PleaseWait.Location = New System.Drawing.Point(4, 9)
        Me.picBox_PleaseWait.Name = "picBox_PleaseWait"
        Me.picBox_PleaseWait.Size = New System.Drawing.Size(32, 32)
        Me.picBox_PleaseWait.TabIndex = 91
        Me.picBox_PleaseWait.TabStop = False
        '
        'lbl_plavo1
        '
        Appearance140.BackColor = System.Drawing.Color.Transparent
        Appearance140.ForeColor = System.Drawing.Color.White
        Appearance140.TextHAlignAsString = "Left"
        Appearance140.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance140.TextVAlignAsString = "Middle"
        Me.lbl_plavo1.Appearance = Appearance140
        Me.lbl_plavo1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_plavo1.Location = New System.Drawing.Point(5, 3)
        Me.lbl_plavo1.Name = "lbl_plavo1"
        Me.lbl_plavo1.Size = New System.Drawing.Size(320, 22)
        Me.lbl_plavo1.TabIndex = 92
        Me.lbl_plavo1.Text = ""
        '
        'lbl_plavo2
        '
        Appearance141.BackColor = System.Drawing.Color.Transparent
        Appearance141.ForeColor = System.Drawing.Color.White
        Appearance141.TextHAlignAsString = "Left"
        Appearance141.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance141.TextVAlignAsString = "Middle"
        Me.lbl_plavo2.Appearance = Appearance141
        Me.lbl_plavo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_plavo2.Location = New System.Drawing.Point(5, 25)
        Me.lbl_plavo2.Name = "lbl_plavo2"
        Me.lbl_plavo2.Size = New System.Drawing.Size(320, 22)
        Me.lbl_plavo2.TabIndex = 93
        Me.lbl_plavo2.Text = ""
        '
        'lbl_time
        '
        Me.lbl_time.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance142.BackColor = System.Drawing.Color.Transparent
        Appearance142.ForeColor = System.Drawing.Color.White
        Appearance142.TextHAlignAsString = "Right"
        Appearance142.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance142.TextVAlignAsString = "Middle"
        Me.lbl_time.Appearance = Appearance142
        Me.lbl_time.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_time.Location = New System.Drawing.Point(760, 10)
        Me.lbl_time.Name = "lbl_time"
        Me.lbl_time.Size = New System.Drawing.Size(254, 30)
        Me.lbl_time.TabIndex = 94
        Me.lbl_time.Text = "01.01.2000 00:00:00"
        '
        'lbl_pleaseWait
        '
        Appearance143.BackColor = System.Drawing.Color.Transparent
        Appearance143.ForeColor = System.Drawing.Color.White
        Appearance143.TextHAlignAsString = "Center"
        Appearance143.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance143.TextVAlignAsString = "Middle"
        Me.lbl_pleaseWait.Appearance = Appearance143
        Me.lbl_pleaseWait.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_pleaseWait.Location = New System.Drawing.Point(40, 0)
        Me.lbl_pleaseWait.Name = "lbl_pleaseWait"
        Me.lbl_pleaseWait.Size = New System.Drawing.Size(320, 50)
        Me.lbl_pleaseWait.TabIndex = 95
        Me.lbl_pleaseWait.Text = "PRIČEKAJTE..."
        '
        'UltraToolbarsManager
        '
        ' Popup menus: every PopupMenuTool is a tool of the manager and lists its tools in menu order; a listed
        ' PopupMenuTool opens as a submenu. MainToolBar_Set_DropDownButtonsToolItems_BasedOnConfig (.DBSettings_DropDownButtonsToolItems.vb) hands the
        ' drop-down buttons their popup as PopupItem; a click raises ToolClick with the tool's key.
        Dim tool_osn_artikli As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_osn_artikli")
        Dim tool_racuni_fis As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_racuni_fis")
        Dim tool_racuni_detail As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_racuni_detail")
        Dim tool_izv_fin_dnev As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_fin_dnev")
        Dim tool_izv_fin_period As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_fin_period")
        Dim tool_izv_mat_dnev As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_mat_dnev")
        Dim tool_izv_mat_period As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_mat_period")
        Dim tool_izv_dnevniPrometPoDanima As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_dnevniPrometPoDanima")
        Dim tool_izv_Specific As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_Specific")
        Dim tool_izv_Napojnice As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_Napojnice")
        Dim tool_izv_Promet_I_Napojnice As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_izv_Promet_I_Napojnice")
        Dim tool_sklad_primke As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_primke")
        Dim tool_sklad_izdatnice As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_izdatnice")
        Dim tool_sklad_inventura As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_inventura")
        Dim tool_sklad_kalkulacija_cijena As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_kalkulacija_cijena")
        Dim tool_sklad_narudzbenice As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_narudzbenice")
        Dim tool_sklad_stanje_osnovno As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_stanje_osnovno")
        Dim tool_sklad_stanje_detaljno As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_stanje_detaljno")
        Dim tool_sklad_alati As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_alati")
        Dim tool_sklad_izvjestaji As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_sklad_izvjestaji")
        Dim tool_manag_rac_uredivanje As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_manag_rac_uredivanje")
        Dim tool_manag_e_racuni As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_manag_e_racuni")
        Dim tool_manag_fisk As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_manag_fisk")
        Dim tool_manag_fisk_nap As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_manag_fisk_nap")
        Dim tool_manag_ponude As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_manag_ponude")
        Dim tool_manag_napojnice As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_manag_napojnice")
        Dim tool_ser_pod As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod")
        Dim tool_ser_pod_rada As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_rada")
        Dim tool_ser_pod_fisk As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_fisk")
        Dim tool_ser_pod_ispisa As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ispisa")
        Dim tool_ser_pod_email As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_email")
        Dim tool_ser_pod_touch_grupe As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_touch_grupe")
        Dim tool_ser_pod_nivo_cijena As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_nivo_cijena")
        Dim tool_ser_pod_dod As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_dod")
        Dim tool_ser_pod_sys As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_sys")
        Dim tool_ser_pod_ext As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext")
        Dim tool_ser_pod_ext_uredaji As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_uredaji")
        Dim tool_ser_pod_ext_sustavi As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_sustavi")
        Dim tool_ser_pod_ext_sustavi_eracun As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_sustavi_eracun")
        Dim tool_ser_pod_ext_kartice As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_kartice")
        Dim tool_ser_pod_ext_izvjestaji As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_izvjestaji")
        Dim tool_ser_pod_ext_knjigovodstvo As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_knjigovodstvo")
        Dim tool_ser_pod_ext_funkcije As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_pod_ext_funkcije")
        Dim tool_ser_dbase As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_dbase")
        Dim tool_ser_info As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_info")
        Dim tool_ser_auto_zadaci As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("tool_ser_auto_zadaci")
        Me.UltraToolbarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {tool_osn_artikli, tool_racuni_fis, tool_racuni_detail, tool_izv_fin_dnev, tool_izv_fin_period, tool_izv_mat_dnev, tool_izv_mat_period, tool_izv_dnevniPrometPoDanima, tool_izv_Specific, tool_izv_Napojnice, tool_izv_Promet_I_Napojnice, tool_sklad_primke, tool_sklad_izdatnice, tool_sklad_inventura, tool_sklad_kalkulacija_cijena, tool_sklad_narudzbenice, tool_sklad_stanje_osnovno, tool_sklad_stanje_detaljno, tool_sklad_alati, tool_sklad_izvjestaji, tool_manag_rac_uredivanje, tool_manag_e_racuni, tool_manag_fisk, tool_manag_fisk_nap, tool_manag_ponude, tool_manag_napojnice, tool_ser_pod, tool_ser_pod_rada, tool_ser_pod_fisk, tool_ser_pod_ispisa, tool_ser_pod_email, tool_ser_pod_touch_grupe, tool_ser_pod_nivo_cijena, tool_ser_pod_dod, tool_ser_pod_sys, tool_ser_pod_ext, tool_ser_pod_ext_uredaji, tool_ser_pod_ext_sustavi, tool_ser_pod_ext_sustavi_eracun, tool_ser_pod_ext_kartice, tool_ser_pod_ext_izvjestaji, tool_ser_pod_ext_knjigovodstvo, tool_ser_pod_ext_funkcije, tool_ser_dbase, tool_ser_info, tool_ser_auto_zadaci})
        tool_osn_artikli.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_osn_artikli_lista"), Me.UltraToolbarsManager.Tools("tool_osn_artikli_kpd_sifrarnik")})
        tool_racuni_fis.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_racuni_fis_nepotpisani"), Me.UltraToolbarsManager.Tools("tool_racuni_fis_paragon"), Me.UltraToolbarsManager.Tools("tool_racuni_fis_naknadno_dostavljeni")})
        tool_racuni_detail.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_racuni_detail_period"), Me.UltraToolbarsManager.Tools("tool_racuni_detail_vrijeme"), Me.UltraToolbarsManager.Tools("tool_racuni_detail_brojevi")})
        tool_izv_fin_dnev.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Osnovno"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Djelatnicima"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Djelatnicima_Placanja"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Grupama_Artikala"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kategorijama_Artikala"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Vrstama_Placanja"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Vrstama_Placanja_Porezi"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kasama"), Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kasama_Placanja")})
        tool_izv_fin_period.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Osnovno"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Djelatnicima"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Djelatnicima_Placanja"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Grupama_Artikala"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kategorijama_Artikala"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Vrstama_Placanja"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Vrstama_Placanja_Porezi"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kasama"), Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kasama_Placanja")})
        tool_izv_mat_dnev.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli"), Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_Filtrirani"), Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_PoGrupama"), Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_PoGrupi"), Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_po_pdv_grupama"), Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_AutoPrint")})
        tool_izv_mat_period.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli"), Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_Filtrirani"), Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_PoGrupama"), Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_PoGrupi"), Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_po_pdv_grupama")})
        tool_izv_dnevniPrometPoDanima.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_Osnovno"), Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPorezima"), Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPlacanjima"), Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPlacanjimaPorezima")})
        tool_izv_Specific.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_prodaja_po_satima"), Me.UltraToolbarsManager.Tools("tool_izv_prodaja_artikla_po_danima"), Me.UltraToolbarsManager.Tools("tool_izv_top_artikli"), Me.UltraToolbarsManager.Tools("tool_izv_PrometPoMjesecima"), Me.UltraToolbarsManager.Tools("tool_izv_popust_financijsko")})
        tool_izv_Napojnice.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_DnevniIzvjestaj"), Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_PeriodicniIzvjestaj"), Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_DnevniIzvjestaj_Djelatnik"), Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_PeriodicniIzvjestaj_Djelatnik")})
        tool_izv_Promet_I_Napojnice.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Dnevno"), Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Period"), Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Djelatnik_Dnevno"), Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Djelatnik_Period")})
        tool_sklad_primke.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_primke_upis"), Me.UltraToolbarsManager.Tools("tool_sklad_primke_list"), Me.UltraToolbarsManager.Tools("tool_sklad_primke_list_all")})
        tool_sklad_izdatnice.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice_upis"), Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice_list"), Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice_list_all")})
        tool_sklad_inventura.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_inventura_upis"), Me.UltraToolbarsManager.Tools("tool_sklad_inventura_list"), Me.UltraToolbarsManager.Tools("tool_sklad_inventura_list_all")})
        tool_sklad_kalkulacija_cijena.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_upis"), Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_list"), Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_list_all")})
        tool_sklad_narudzbenice.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_narudzbenice_upis"), Me.UltraToolbarsManager.Tools("tool_sklad_narudzbenice_list")})
        tool_sklad_stanje_osnovno.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno_trenutno"), Me.UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno_povijest")})
        tool_sklad_stanje_detaljno.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno_trenutno"), Me.UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno_povijest")})
        tool_sklad_alati.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_alati_neuskladeni_artikli"), Me.UltraToolbarsManager.Tools("tool_sklad_alati_auto_ZPC"), Me.UltraToolbarsManager.Tools("tool_sklad_alati_analiza_skladista"), Me.UltraToolbarsManager.Tools("tool_sklad_alati_analiza_knjpop_sklad"), Me.UltraToolbarsManager.Tools("tool_sklad_alati_pocetno_stanje_arhiva")})
        tool_sklad_izvjestaji.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_kartica_artikla"), Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_knjiga_popisa"), Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_RUC"), Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_zpc_za_artikal"), Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_mat_dnevnik")})
        tool_manag_rac_uredivanje.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_storniranje"), Me.UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_izmjena_placanja")})
        tool_manag_e_racuni.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_bpos"), Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_cekanje"), Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_transracuni_tvrtka"), Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_posrednik")})
        tool_manag_fisk.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_manag_fisk_dostava_nepotpisanih_racuna"), Me.UltraToolbarsManager.Tools("tool_manag_fisk_dostava_odabranog_racuna"), Me.UltraToolbarsManager.Tools("tool_manag_fisk_unos_paragon_brojeva")})
        tool_manag_fisk_nap.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_manag_fisk_nap_dostava_nepotpisanih"), Me.UltraToolbarsManager.Tools("tool_manag_fisk_nap_dostava_odabranog")})
        tool_manag_ponude.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_manag_ponude_work"), Me.UltraToolbarsManager.Tools("tool_manag_ponude_lista"), Me.UltraToolbarsManager.Tools("tool_manag_ponude_artikli")})
        tool_manag_napojnice.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_manag_napojnice_izdavanje")})
        tool_ser_pod.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_rada"), Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa"), Me.UltraToolbarsManager.Tools("tool_ser_pod_email"), Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe"), Me.UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod"), Me.UltraToolbarsManager.Tools("tool_ser_pod_sys")})
        tool_ser_pod_rada.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_osnovno"), Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_racuni"), Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_ponude"), Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_napojnice"), Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_tablica_racun"), Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_djelatnik"), Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_voditelj")})
        tool_ser_pod_fisk.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_postavke"), Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat"), Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat_prod"), Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_status"), Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_interni_akt")})
        tool_ser_pod_ispisa.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_izgled_racuna"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_izgled_ponude"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_opcije_ispisa"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_printer"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_logo_tvrtke")})
        tool_ser_pod_email.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_email_recipients"), Me.UltraToolbarsManager.Tools("tool_ser_pod_email_senders_prilagodeni"), Me.UltraToolbarsManager.Tools("tool_ser_pod_email_senders_predefined"), Me.UltraToolbarsManager.Tools("tool_ser_pod_email_senders_postavke_slanja"), Me.UltraToolbarsManager.Tools("tool_ser_pod_email_text")})
        tool_ser_pod_touch_grupe.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_main"), Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_top"), Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_font"), Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_Filtrirana_touch_grupa")})
        tool_ser_pod_nivo_cijena.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_nazivi"), Me.UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_postavke")})
        tool_ser_pod_dod.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_radno_vrijeme"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_kasa"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_skins"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_naljepnice"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_AutoPorez"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_auto_tasks"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_artikli"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_racun"), Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_prilagodene_opcije")})
        tool_ser_pod_sys.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_sys_osnovno")})
        tool_ser_pod_ext.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_knjigovodstvo"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_funkcije")})
        tool_ser_pod_ext_uredaji.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_barcode"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_kartica_djelatnici"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_display_kupac"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_vaga")})
        tool_ser_pod_ext_sustavi.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_qrkod_cjenik"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_gocrypto"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solvevo")})
        tool_ser_pod_ext_sustavi_eracun.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_podesavanje"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_posrednik"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_mojeracun"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_eposlovanje"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_ieracun")})
        tool_ser_pod_ext_kartice.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay_rad")})
        tool_ser_pod_ext_izvjestaji.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji_kartice_m2pay")})
        tool_ser_pod_ext_knjigovodstvo.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_knjigovodstvo_izvjestaji")})
        tool_ser_pod_ext_funkcije.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solsato"), Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_calvatec")})
        tool_ser_dbase.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_dbase_info"), Me.UltraToolbarsManager.Tools("tool_ser_dbase_backup_mdf"), Me.UltraToolbarsManager.Tools("tool_ser_dbase_backup_csv"), Me.UltraToolbarsManager.Tools("tool_ser_dbase_reindex"), Me.UltraToolbarsManager.Tools("tool_ser_dbase_update"), Me.UltraToolbarsManager.Tools("tool_ser_dbase_service")})
        tool_ser_info.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_info_licenca_main"), Me.UltraToolbarsManager.Tools("tool_ser_info_licenca_work"), Me.UltraToolbarsManager.Tools("tool_ser_info_O_Programu"), Me.UltraToolbarsManager.Tools("tool_ser_info_EULA"), Me.UltraToolbarsManager.Tools("tool_ser_info_azuriranje"), Me.UltraToolbarsManager.Tools("tool_ser_info_Kalendar"), Me.UltraToolbarsManager.Tools("tool_ser_info_Kalkulator")})
        tool_ser_auto_zadaci.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Me.UltraToolbarsManager.Tools("tool_ser_auto_zadaci_sys_popust"), Me.UltraToolbarsManager.Tools("tool_ser_auto_zadaci_zamjena_artikala")})
        ' Captions of the tools (SetAllStaticStrings replaces them).
        Me.UltraToolbarsManager.Tools("tool_osn_artikli").SharedProps.Caption = "Artikli"
        Me.UltraToolbarsManager.Tools("tool_osn_artikli_lista").SharedProps.Caption = "Lista artikala"
        Me.UltraToolbarsManager.Tools("tool_osn_artikli_kpd_sifrarnik").SharedProps.Caption = "KPD šifrarnik artikala"
        Me.UltraToolbarsManager.Tools("tool_racuni_fis").SharedProps.Caption = "Računi - fiskalizacija"
        Me.UltraToolbarsManager.Tools("tool_racuni_fis_nepotpisani").SharedProps.Caption = "Nepotpisani računi"
        Me.UltraToolbarsManager.Tools("tool_racuni_fis_paragon").SharedProps.Caption = "Paragon računi"
        Me.UltraToolbarsManager.Tools("tool_racuni_fis_naknadno_dostavljeni").SharedProps.Caption = "Naknadno dostavljeni računi"
        Me.UltraToolbarsManager.Tools("tool_racuni_detail").SharedProps.Caption = "Detaljna lista računa"
        Me.UltraToolbarsManager.Tools("tool_racuni_detail_period").SharedProps.Caption = "Za vremensko razdoblje"
        Me.UltraToolbarsManager.Tools("tool_racuni_detail_vrijeme").SharedProps.Caption = "Za dan i vrijeme"
        Me.UltraToolbarsManager.Tools("tool_racuni_detail_brojevi").SharedProps.Caption = "Za raspon brojeva računa"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev").SharedProps.Caption = "Financijsko izvješće - dnevno"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Osnovno").SharedProps.Caption = "Osnovno izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Djelatnicima").SharedProps.Caption = "Po djelatnicima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Djelatnicima_Placanja").SharedProps.Caption = "Po djelatnicima i plaćanjima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Grupama_Artikala").SharedProps.Caption = "Po grupama artikala"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kategorijama_Artikala").SharedProps.Caption = "Po kategorijama artikala"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Vrstama_Placanja").SharedProps.Caption = "Po vrstama plaćanja"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Vrstama_Placanja_Porezi").SharedProps.Caption = "Po vrstama plaćanja i porezima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kasama").SharedProps.Caption = "Po kasama"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_dnev_Po_Kasama_Placanja").SharedProps.Caption = "Po kasama i plaćanjima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period").SharedProps.Caption = "Financijsko izvješće - period"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Osnovno").SharedProps.Caption = "Osnovno izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Djelatnicima").SharedProps.Caption = "Po djelatnicima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Djelatnicima_Placanja").SharedProps.Caption = "Po djelatnicima i plaćanjima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Grupama_Artikala").SharedProps.Caption = "Po grupama artikala"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kategorijama_Artikala").SharedProps.Caption = "Po kategorijama artikala"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Vrstama_Placanja").SharedProps.Caption = "Po vrstama plaćanja"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Vrstama_Placanja_Porezi").SharedProps.Caption = "Po vrstama plaćanja i porezima"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kasama").SharedProps.Caption = "Po kasama"
        Me.UltraToolbarsManager.Tools("tool_izv_fin_period_Po_Kasama_Placanja").SharedProps.Caption = "Po kasama i plaćanjima"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev").SharedProps.Caption = "Materijalno izvješće - dnevno"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli").SharedProps.Caption = "Prodani artikli"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_Filtrirani").SharedProps.Caption = "Posebno izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_PoGrupama").SharedProps.Caption = "Prodani artikli po grupama"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_PoGrupi").SharedProps.Caption = "Prodani artikli jedne grupe"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_po_pdv_grupama").SharedProps.Caption = "Prodani artikli po PDV grupama"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_dnev_ProdaniArtikli_AutoPrint").SharedProps.Caption = "Automatski ispis prodanih artikala"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_period").SharedProps.Caption = "Materijalno izvješće - period"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli").SharedProps.Caption = "Prodani artikli"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_Filtrirani").SharedProps.Caption = "Posebno izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_PoGrupama").SharedProps.Caption = "Prodani artikli po grupama"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_PoGrupi").SharedProps.Caption = "Prodani artikli jedne grupe"
        Me.UltraToolbarsManager.Tools("tool_izv_mat_period_ProdaniArtikli_po_pdv_grupama").SharedProps.Caption = "Prodani artikli po PDV grupama"
        Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima").SharedProps.Caption = "Knjiga dnevnih prometa"
        Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_Osnovno").SharedProps.Caption = "Osnovno"
        Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPorezima").SharedProps.Caption = "Po porezima"
        Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPlacanjima").SharedProps.Caption = "Po načinima plaćanja"
        Me.UltraToolbarsManager.Tools("tool_izv_dnevniPrometPoDanima_PoPlacanjimaPorezima").SharedProps.Caption = "Po načinima plaćanja i porezima"
        Me.UltraToolbarsManager.Tools("tool_izv_Specific").SharedProps.Caption = "Specifična izvješća"
        Me.UltraToolbarsManager.Tools("tool_izv_prodaja_po_satima").SharedProps.Caption = "Prodaja po satima"
        Me.UltraToolbarsManager.Tools("tool_izv_prodaja_artikla_po_danima").SharedProps.Caption = "Prodaja artikla po danima"
        Me.UltraToolbarsManager.Tools("tool_izv_top_artikli").SharedProps.Caption = "Top lista artikala"
        Me.UltraToolbarsManager.Tools("tool_izv_PrometPoMjesecima").SharedProps.Caption = "Promet po mjesecima"
        Me.UltraToolbarsManager.Tools("tool_izv_popust_financijsko").SharedProps.Caption = "Financijsko izvješće popusta"
        Me.UltraToolbarsManager.Tools("tool_izv_Napojnice").SharedProps.Caption = "Izvješće napojnica"
        Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_DnevniIzvjestaj").SharedProps.Caption = "Dnevno izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_PeriodicniIzvjestaj").SharedProps.Caption = "Periodično izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_DnevniIzvjestaj_Djelatnik").SharedProps.Caption = "Dnevno izvješće za djelatnika"
        Me.UltraToolbarsManager.Tools("tool_izv_Napojnice_PeriodicniIzvjestaj_Djelatnik").SharedProps.Caption = "Periodično izvješće za djelatnika"
        Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice").SharedProps.Caption = "Izvješće prometa i napojnica"
        Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Dnevno").SharedProps.Caption = "Dnevno izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Period").SharedProps.Caption = "Periodično izvješće"
        Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Djelatnik_Dnevno").SharedProps.Caption = "Dnevno izvješće za djelatnika"
        Me.UltraToolbarsManager.Tools("tool_izv_Promet_I_Napojnice_Djelatnik_Period").SharedProps.Caption = "Periodično izvješće za djelatnika"
        Me.UltraToolbarsManager.Tools("tool_sklad_primke").SharedProps.Caption = "Primke"
        Me.UltraToolbarsManager.Tools("tool_sklad_primke_upis").SharedProps.Caption = "Unos primke"
        Me.UltraToolbarsManager.Tools("tool_sklad_primke_list").SharedProps.Caption = "Lista primki"
        Me.UltraToolbarsManager.Tools("tool_sklad_primke_list_all").SharedProps.Caption = "Lista svih primki"
        Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice").SharedProps.Caption = "Izdatnice"
        Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice_upis").SharedProps.Caption = "Unos izdatnice"
        Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice_list").SharedProps.Caption = "Lista izdatnica"
        Me.UltraToolbarsManager.Tools("tool_sklad_izdatnice_list_all").SharedProps.Caption = "Lista svih izdatnica"
        Me.UltraToolbarsManager.Tools("tool_sklad_inventura").SharedProps.Caption = "Inventura"
        Me.UltraToolbarsManager.Tools("tool_sklad_inventura_upis").SharedProps.Caption = "Unos inventure"
        Me.UltraToolbarsManager.Tools("tool_sklad_inventura_list").SharedProps.Caption = "Lista inventura"
        Me.UltraToolbarsManager.Tools("tool_sklad_inventura_list_all").SharedProps.Caption = "Lista svih inventura"
        Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena").SharedProps.Caption = "Kalkulacija cijena"
        Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_upis").SharedProps.Caption = "Unos zapisnika o promjeni cijena"
        Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_list").SharedProps.Caption = "Lista zapisnika o promjeni cijena"
        Me.UltraToolbarsManager.Tools("tool_sklad_kalkulacija_cijena_list_all").SharedProps.Caption = "Lista svih zapisnika o promjeni cijena"
        Me.UltraToolbarsManager.Tools("tool_sklad_narudzbenice").SharedProps.Caption = "Narudžbenice"
        Me.UltraToolbarsManager.Tools("tool_sklad_narudzbenice_upis").SharedProps.Caption = "Unos narudžbenice"
        Me.UltraToolbarsManager.Tools("tool_sklad_narudzbenice_list").SharedProps.Caption = "Lista narudžbenica"
        Me.UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno").SharedProps.Caption = "Stanje skladišta - osnovno"
        Me.UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno_trenutno").SharedProps.Caption = "Trenutno stanje"
        Me.UltraToolbarsManager.Tools("tool_sklad_stanje_osnovno_povijest").SharedProps.Caption = "Stanje na dan"
        Me.UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno").SharedProps.Caption = "Stanje skladišta - detaljno"
        Me.UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno_trenutno").SharedProps.Caption = "Trenutno stanje"
        Me.UltraToolbarsManager.Tools("tool_sklad_stanje_detaljno_povijest").SharedProps.Caption = "Stanje na dan"
        Me.UltraToolbarsManager.Tools("tool_sklad_alati").SharedProps.Caption = "Alati skladišta"
        Me.UltraToolbarsManager.Tools("tool_sklad_alati_neuskladeni_artikli").SharedProps.Caption = "Neusklađeni artikli"
        Me.UltraToolbarsManager.Tools("tool_sklad_alati_auto_ZPC").SharedProps.Caption = "Automatska izrada zapisnika o promjeni cijena"
        Me.UltraToolbarsManager.Tools("tool_sklad_alati_analiza_skladista").SharedProps.Caption = "Analiza skladišta"
        Me.UltraToolbarsManager.Tools("tool_sklad_alati_analiza_knjpop_sklad").SharedProps.Caption = "Analiza knjige popisa i skladišta"
        Me.UltraToolbarsManager.Tools("tool_sklad_alati_pocetno_stanje_arhiva").SharedProps.Caption = "Početno stanje - arhiva"
        Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji").SharedProps.Caption = "Izvješća skladišta"
        Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_kartica_artikla").SharedProps.Caption = "Kartica artikla"
        Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_knjiga_popisa").SharedProps.Caption = "Knjiga popisa"
        Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_RUC").SharedProps.Caption = "Razlika u cijeni"
        Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_zpc_za_artikal").SharedProps.Caption = "Zapisnici o promjeni cijena za artikal"
        Me.UltraToolbarsManager.Tools("tool_sklad_izvjestaji_mat_dnevnik").SharedProps.Caption = "Materijalni dnevnik"
        Me.UltraToolbarsManager.Tools("tool_manag_rac_uredivanje").SharedProps.Caption = "Uređivanje računa"
        Me.UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_storniranje").SharedProps.Caption = "Storniranje računa"
        Me.UltraToolbarsManager.Tools("tool_manag_rac_uredivanje_izmjena_placanja").SharedProps.Caption = "Izmjena načina plaćanja"
        Me.UltraToolbarsManager.Tools("tool_manag_e_racuni").SharedProps.Caption = "E-računi"
        Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_bpos").SharedProps.Caption = "Lista e-računa za period"
        Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_lista_cekanje").SharedProps.Caption = "E-računi na čekanju"
        Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_transracuni_tvrtka").SharedProps.Caption = "Transakcijski računi za tvrtke"
        Me.UltraToolbarsManager.Tools("tool_manag_e_racuni_posrednik").SharedProps.Caption = "Posrednik e-računa"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk").SharedProps.Caption = "Fiskalizacija računa"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk_dostava_nepotpisanih_racuna").SharedProps.Caption = "Dostava nepotpisanih računa"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk_dostava_odabranog_racuna").SharedProps.Caption = "Dostava odabranog računa"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk_unos_paragon_brojeva").SharedProps.Caption = "Unos paragon brojeva"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk_nap").SharedProps.Caption = "Fiskalizacija napojnica"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk_nap_dostava_nepotpisanih").SharedProps.Caption = "Dostava nepotpisanih napojnica"
        Me.UltraToolbarsManager.Tools("tool_manag_fisk_nap_dostava_odabranog").SharedProps.Caption = "Dostava odabrane napojnice"
        Me.UltraToolbarsManager.Tools("tool_manag_ponude").SharedProps.Caption = "Ponude"
        Me.UltraToolbarsManager.Tools("tool_manag_ponude_work").SharedProps.Caption = "Unos ponude"
        Me.UltraToolbarsManager.Tools("tool_manag_ponude_lista").SharedProps.Caption = "Lista ponuda"
        Me.UltraToolbarsManager.Tools("tool_manag_ponude_artikli").SharedProps.Caption = "Artikli iz ponuda"
        Me.UltraToolbarsManager.Tools("tool_manag_napojnice").SharedProps.Caption = "Napojnice"
        Me.UltraToolbarsManager.Tools("tool_manag_napojnice_izdavanje").SharedProps.Caption = "Izdavanje napojnica"
        Me.UltraToolbarsManager.Tools("tool_ser_pod").SharedProps.Caption = "Postavke programa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada").SharedProps.Caption = "Postavke rada"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_osnovno").SharedProps.Caption = "Osnovne postavke rada"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_racuni").SharedProps.Caption = "Računi"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_ponude").SharedProps.Caption = "Ponude"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_napojnice").SharedProps.Caption = "Napojnice"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_tablica_racun").SharedProps.Caption = "Tablica računa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_djelatnik").SharedProps.Caption = "Prava rada djelatnika"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_rada_prava_voditelj").SharedProps.Caption = "Prava rada voditelja"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk").SharedProps.Caption = "Fiskalizacija"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_postavke").SharedProps.Caption = "Postavke fiskalizacije"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat").SharedProps.Caption = "Certifikat"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_certifikat_prod").SharedProps.Caption = "Poslužiteljski certifikat"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_status").SharedProps.Caption = "Status fiskalizacije"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_fisk_interni_akt").SharedProps.Caption = "Ispis internog akta"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa").SharedProps.Caption = "Postavke ispisa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_izgled_racuna").SharedProps.Caption = "Izgled računa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_izgled_ponude").SharedProps.Caption = "Izgled ponude"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_opcije_ispisa").SharedProps.Caption = "Opcije ispisa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_printer").SharedProps.Caption = "Pisači"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ispisa_logo_tvrtke").SharedProps.Caption = "Logo tvrtke"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_email").SharedProps.Caption = "E-mail"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_email_recipients").SharedProps.Caption = "Primatelji"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_email_senders_prilagodeni").SharedProps.Caption = "Prilagođeni pošiljatelj"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_email_senders_predefined").SharedProps.Caption = "Predefinirani pošiljatelji"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_email_senders_postavke_slanja").SharedProps.Caption = "Postavke slanja"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_email_text").SharedProps.Caption = "Tekst poruke"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe").SharedProps.Caption = "Touch screen grupe"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_main").SharedProps.Caption = "Artikli touch screen grupa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_top").SharedProps.Caption = "Top artikli"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_artikli_font").SharedProps.Caption = "Font artikala"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_touch_grupe_Filtrirana_touch_grupa").SharedProps.Caption = "Filtrirana touch screen grupa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena").SharedProps.Caption = "Nivo cijena"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_nazivi").SharedProps.Caption = "Nazivi nivoa cijena"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_nivo_cijena_postavke").SharedProps.Caption = "Postavke nivoa cijena"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod").SharedProps.Caption = "Dodatne postavke"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_radno_vrijeme").SharedProps.Caption = "Radno vrijeme"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_kasa").SharedProps.Caption = "Identifikacija kase"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_skins").SharedProps.Caption = "Izgled programa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_naljepnice").SharedProps.Caption = "Naljepnice"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_AutoPorez").SharedProps.Caption = "Automatski porez"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_auto_tasks").SharedProps.Caption = "Automatski zadaci"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_artikli").SharedProps.Caption = "Predefinirane napomene za artikal"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_pred_nap_racun").SharedProps.Caption = "Predefinirane napomene za račun"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_dod_prilagodene_opcije").SharedProps.Caption = "Prilagođene opcije"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_sys").SharedProps.Caption = "Sistemske postavke"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_sys_osnovno").SharedProps.Caption = "Osnovne sistemske postavke"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext").SharedProps.Caption = "Eksterni sustavi"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji").SharedProps.Caption = "Eksterni uređaji"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_barcode").SharedProps.Caption = "Čitač bar koda"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_kartica_djelatnici").SharedProps.Caption = "Kartice djelatnika"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_display_kupac").SharedProps.Caption = "Display kupca"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_uredaji_vaga").SharedProps.Caption = "Vaga"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi").SharedProps.Caption = "Eksterni sustavi"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun").SharedProps.Caption = "E-račun"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_podesavanje").SharedProps.Caption = "Postavke e-računa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_posrednik").SharedProps.Caption = "Posrednik e-računa"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_mojeracun").SharedProps.Caption = "Moj e-račun"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_eposlovanje").SharedProps.Caption = "ePoslovanje"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_eracun_ieracun").SharedProps.Caption = "iE-računi"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_qrkod_cjenik").SharedProps.Caption = "QR kod cjenik"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_gocrypto").SharedProps.Caption = "GoCrypto"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solvevo").SharedProps.Caption = "Solvevo"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_solsato").SharedProps.Caption = "Solsato"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_sustavi_calvatec").SharedProps.Caption = "Calvatec"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice").SharedProps.Caption = "Kartično plaćanje"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay").SharedProps.Caption = "M2Pay"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_kartice_m2pay_rad").SharedProps.Caption = "M2Pay način rada"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji").SharedProps.Caption = "Izvješća eksternih sustava"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_izvjestaji_kartice_m2pay").SharedProps.Caption = "M2Pay transakcije"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_knjigovodstvo").SharedProps.Caption = "Knjigovodstvo"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_knjigovodstvo_izvjestaji").SharedProps.Caption = "Knjigovodstvena izvješća"
        Me.UltraToolbarsManager.Tools("tool_ser_pod_ext_funkcije").SharedProps.Caption = "Eksterne funkcije"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase").SharedProps.Caption = "Baza podataka"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase_info").SharedProps.Caption = "Informacije o bazi podataka"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase_backup_mdf").SharedProps.Caption = "Sigurnosna kopija baze podataka"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase_backup_csv").SharedProps.Caption = "CSV sigurnosna kopija"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase_reindex").SharedProps.Caption = "Reindeksiranje baze podataka"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase_update").SharedProps.Caption = "Ažuriranje baze podataka"
        Me.UltraToolbarsManager.Tools("tool_ser_dbase_service").SharedProps.Caption = "SQL servis"
        Me.UltraToolbarsManager.Tools("tool_ser_info").SharedProps.Caption = "Informacije"
        Me.UltraToolbarsManager.Tools("tool_ser_info_licenca_main").SharedProps.Caption = "Licenca"
        Me.UltraToolbarsManager.Tools("tool_ser_info_licenca_work").SharedProps.Caption = "Radna licenca"
        Me.UltraToolbarsManager.Tools("tool_ser_info_O_Programu").SharedProps.Caption = "O programu"
        Me.UltraToolbarsManager.Tools("tool_ser_info_EULA").SharedProps.Caption = "Uvjeti korištenja"
        Me.UltraToolbarsManager.Tools("tool_ser_info_azuriranje").SharedProps.Caption = "Ažuriranje programa"
        Me.UltraToolbarsManager.Tools("tool_ser_info_Kalendar").SharedProps.Caption = "Kalendar"
        Me.UltraToolbarsManager.Tools("tool_ser_info_Kalkulator").SharedProps.Caption = "Kalkulator"
        Me.UltraToolbarsManager.Tools("tool_ser_auto_zadaci").SharedProps.Caption = "Automatski zadaci"
        Me.UltraToolbarsManager.Tools("tool_ser_auto_zadaci_sys_popust").SharedProps.Caption = "Sistemski popust"
        Me.UltraToolbarsManager.Tools("tool_ser_auto_zadaci_zamjena_artikala").SharedProps.Caption = "Zamjena artikala"
        '
        '_UserControl_Admin_Toolbars_Dock_Area_Left
        '
        Me._UserControl_Admin_Toolbars_Dock_Area_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me._UserControl_Admin_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_Admin_Toolbars_Dock_Area_Left.Name = "_UserControl_Admin_Toolbars_Dock_Area_Left"
        Me._UserControl_Admin_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_Admin_Toolbars_Dock_Area_Right
        '
        Me._UserControl_Admin_Toolbars_Dock_Area_Right.Dock = System.Windows.Forms.DockStyle.Right
        Me._UserControl_Admin_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_Admin_Toolbars_Dock_Area_Right.Name = "_UserControl_Admin_Toolbars_Dock_Area_Right"
        Me._UserControl_Admin_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_Admin_Toolbars_Dock_Area_Top
        '
        Me._UserControl_Admin_Toolbars_Dock_Area_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me._UserControl_Admin_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_Admin_Toolbars_Dock_Area_Top.Name = "_UserControl_Admin_Toolbars_Dock_Area_Top"
        Me._UserControl_Admin_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_Admin_Toolbars_Dock_Area_Bottom
        '
        Me._UserControl_Admin_Toolbars_Dock_Area_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._UserControl_Admin_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_Admin_Toolbars_Dock_Area_Bottom.Name = "_UserControl_Admin_Toolbars_Dock_Area_Bottom"
        Me._UserControl_Admin_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left
        '
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left.Name = "_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left"
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right
        '
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right.Dock = System.Windows.Forms.DockStyle.Right
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right.Name = "_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right"
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top
        '
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top.Name = "_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top"
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(0, 0)
        '
        '_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom
        '
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 0)
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom.Name = "_UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom"
        Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(0, 0)
        '
        'bw_main
        '
        '
        'UserControl_ADMINISTRATOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.panel_back_1)
        Me.Controls.Add(Me._UserControl_Admin_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._UserControl_Admin_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._UserControl_Admin_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._UserControl_Admin_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._UserControl_ADMINISTRATOR_Toolbars_Dock_Area_Bottom)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "UserControl_ADMINISTRATOR"
        Me.Size = New System.Drawing.Size(1024, 742)
        Me.panel_back_1.ClientArea.ResumeLayout(False)
        Me.panel_back_1.ResumeLayout(False)
        Me.PanelTop.ClientArea.ResumeLayout(False)
        Me.PanelTop.ResumeLayout(False)
        Me.panel_back_2.ClientArea.ResumeLayout(False)
        Me.panel_back_2.ResumeLayout(False)
        Me.Panel_Bottom.ClientArea.ResumeLayout(False)
        Me.Panel_Bottom.ResumeLayout(False)
        Me.PanelBottom_PleaseWait.ClientArea.ResumeLayout(False)
        Me.PanelBottom_PleaseWait.ResumeLayout(False)
        Me.GroupBox_Main.ResumeLayout(False)
        Me.GroupBox_OsnovniPodaci.ResumeLayout(False)
        Me.GroupBox_Pregledi.ResumeLayout(False)
        Me.GroupBox_Izvjestaji.ResumeLayout(False)
        Me.GroupBox_Skladiste.ResumeLayout(False)
        Me.GroupBox_Management.ResumeLayout(False)
        Me.GroupBox_Servis.ResumeLayout(False)
        CType(Me.picBox_PleaseWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
