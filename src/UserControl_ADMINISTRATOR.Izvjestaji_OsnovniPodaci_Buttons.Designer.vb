Partial Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents udd_izvj_mat_period As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_izvj_mat_dnevno As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_izvj_fin_period As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_izvj_fin_dnevno As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_ser_baza_podataka As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents udd_ser_podesavanje As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents btn_exit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_osn_nacini_placanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents udd_preg_racuni_radni As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents btn_osn_narucitelji As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_osn_tvrtke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_osn_dobavljaci As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_osn_grupe_pdv As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_osn_mjesta_otpreme As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_izvj_izlazni_racuni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_izvj_ulazni_racuni As Infragistics.Win.Misc.UltraButton
End Class
