<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Kupac_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_Ponudu_kreirao_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_Napomena As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Nadnevak As System.Windows.Forms.Label
    Friend WithEvents lbl_Ponudu_kreirao As System.Windows.Forms.Label
    Friend WithEvents lbl_Kupac As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Broj_ponude As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Panel_Buttons_UpDown As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_page_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_page_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_Stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_POV_NAK As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_TOTAL As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_PDV As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Count_OSNOVICA As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Popust As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cijena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_SaveAndExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Brisi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Zaglavlje As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Unos As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Kolicina As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Napomena As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_Osoba_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_Osoba As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_10 As System.Windows.Forms.Label
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_11 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Popust_Ponude As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_CijenaBezPop As Infragistics.Win.Misc.UltraButton
End Class
