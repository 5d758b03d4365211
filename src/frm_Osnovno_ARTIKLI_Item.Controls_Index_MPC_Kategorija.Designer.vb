Partial Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog_Image As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenFileDialog_Icon As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UltraButton_index_color_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_index_color_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_index_color As System.Windows.Forms.TextBox
    Friend WithEvents lbl_index_color As System.Windows.Forms.Label
    Friend WithEvents lbl_stat18 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_index_size_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_index_size As System.Windows.Forms.TextBox
    Friend WithEvents lbl_index_size As System.Windows.Forms.Label
    Friend WithEvents lbl_stat19 As System.Windows.Forms.Label
    Friend WithEvents lbl_index_color_nr As System.Windows.Forms.Label
    Friend WithEvents lbl_index_size_nr As System.Windows.Forms.Label
    Friend WithEvents UltraButton_index_size_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat20 As System.Windows.Forms.Label
    Friend WithEvents txt_marza As System.Windows.Forms.TextBox
    Friend WithEvents lbl_marza As System.Windows.Forms.Label
    Friend WithEvents lbl_stat21 As System.Windows.Forms.Label
    Friend WithEvents txt_price_mpc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_price_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat22 As System.Windows.Forms.Label
    Friend WithEvents txt_price_2_mpc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_price_2_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat23 As System.Windows.Forms.Label
    Friend WithEvents txt_price_3_mpc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_price_3_mpc As System.Windows.Forms.Label
    Friend WithEvents lbl_stat29 As System.Windows.Forms.Label
    Friend WithEvents txt_povratna_naknada As System.Windows.Forms.TextBox
    Friend WithEvents lbl_povratna_naknada As System.Windows.Forms.Label
    Friend WithEvents lbl_kategorija_ID As System.Windows.Forms.Label
    Friend WithEvents txt_kategorija As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kategorija As System.Windows.Forms.Label
    Friend WithEvents lbl_stat31 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_kategorija_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_JMJ_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_TouchScreenGrupe As System.Windows.Forms.Label
    Friend WithEvents lbl_stat32 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_TSGroup_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak_Naljepnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_index_color_color As System.Windows.Forms.Label
    Friend WithEvents lbl_stat33 As System.Windows.Forms.Label
    Friend WithEvents txt_min_kol_skladiste As System.Windows.Forms.TextBox
    Friend WithEvents lbl_min_kol_skladiste As System.Windows.Forms.Label
    Friend WithEvents lbl_stat34 As System.Windows.Forms.Label
End Class
