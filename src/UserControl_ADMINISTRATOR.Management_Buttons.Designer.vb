Partial Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents udd_izvj_dnevni_prometi As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_preg_detaljna_lista As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_izvj_specific As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents btn_osn_grupe_touch_screen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_osn_grupe_artikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_manag_CJENIK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents udd_manag_ponude As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_sklad_narudzbenice As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents lbl_u_sustavu_pdv As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents udd_sklad_kalkulacija_cijena As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_ser_info As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents btn_manag_TEMP5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_manag_TEMP4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_manag_NALJEPNICE_ISPIS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents udd_manag_fisk_racuni As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_manag_ured_racuni As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_ser_ext_sustavi As Infragistics.Win.Misc.UltraDropDownButton
End Class
