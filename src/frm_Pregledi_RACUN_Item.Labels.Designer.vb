Partial Class frm_Pregledi_RACUN_Item
    Inherits System.Windows.Forms.Form

    Private WithEvents lbl_stat8 As System.Windows.Forms.Label
    Private WithEvents lbl_stat32 As System.Windows.Forms.Label
End Class
