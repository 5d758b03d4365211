Partial Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label

    Friend WithEvents txt_sifra As System.Windows.Forms.TextBox
    Friend WithEvents lbl_sifra As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_jmj As System.Windows.Forms.Label
    Friend WithEvents lbl_price_vpc As System.Windows.Forms.Label
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_stat10 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat7 As System.Windows.Forms.Label
    Friend WithEvents lab_opt_F As System.Windows.Forms.Label
    Friend WithEvents txt_price_vpc As System.Windows.Forms.TextBox
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_jmj As System.Windows.Forms.TextBox
    Friend WithEvents lbl_articleGroup As System.Windows.Forms.Label
    Friend WithEvents txt_articleGroup As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PDV As System.Windows.Forms.Label
    Friend WithEvents txt_PDV As System.Windows.Forms.TextBox
    Friend WithEvents lbl_articleGroup_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_PDV_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_PDV_postotak As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Grupa_PDV_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Grupa_PDV_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Grupa_Artikala_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Grupa_Artikala_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat14 As System.Windows.Forms.Label
    Friend WithEvents lbl_barcode As System.Windows.Forms.Label
    Friend WithEvents txt_barcode As System.Windows.Forms.TextBox
    Friend WithEvents txt_artikal_aktivan As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_artikal_aktivan_NE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_artikal_aktivan_DA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat13 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_aktivan As System.Windows.Forms.Label
    Friend WithEvents lbl_stat15 As System.Windows.Forms.Label
    Friend WithEvents txt_opis As System.Windows.Forms.TextBox
    Friend WithEvents lbl_opis As System.Windows.Forms.Label
    Friend WithEvents Barcode_RacunNr As TechnoRiver.BarcodeDeveloper.BarcodeControl
    Friend WithEvents picbox_barcode_empty As System.Windows.Forms.PictureBox

End Class
