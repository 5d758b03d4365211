Partial Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btn_sklad_pocetno_stanje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents udd_sklad_izdatnice As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_sklad_primke As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_sklad_inventura As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_sklad_stanje_detaljno As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_sklad_izvjestaji As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents panel_back_2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents PanelTop As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents PictureBox_SUBMAIN As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents PictureBox_BLUEPOS As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lbl_licence_expire As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_kontrolni_centar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel_Bottom As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents PanelBottom_PleaseWait As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_pleaseWait As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_plavo1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_plavo2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_time As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox_Main As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lbl_BUSS_year As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_ObjektName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_racuni_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_ObjektType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_certifikat_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_fiskalizacija_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nap_posl_prostor_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nap_uredaj_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox_Skladiste As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GroupBox_Izvjestaji As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GroupBox_Servis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GroupBox_Pregledi As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GroupBox_OsnovniPodaci As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GroupBox_Management As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents panel_back_1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents picBox_PleaseWait As System.Windows.Forms.PictureBox
    Friend WithEvents btn_ser_administrators As Infragistics.Win.Misc.UltraButton
End Class
