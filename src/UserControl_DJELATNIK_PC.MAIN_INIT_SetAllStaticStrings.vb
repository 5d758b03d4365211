' Sets up the control's labels in two stages: it clears three info labels, fills fixed captions
' from shared strings and licence configuration, then runs INIT_BaseOnUserSettings. Each stage
' catches its own exceptions and logs them under a distinct numeric code instead of rethrowing.
Option Strict Off
Option Explicit On


Imports System.Drawing.Imaging
Imports Infragistics.Win.UltraWinGrid

Partial Public Class UserControl_DJELATNIK_PC
    Inherits System.Windows.Forms.UserControl


    Public Sub MAIN_INIT_____A_L_L()
        Try

            ' An exception while clearing these labels jumps to the catch, so neither later stage
            ' runs.
            lbl_nefiskal_racuni_info.Text = ""
            lbl_nefiskal_napojnice_info.Text = ""
            lbl_nefiskal_eracuni_info.Text = ""

            'STATIC settings 
            SetAllStaticStrings()
            'iz BD postavke

            INIT_BaseOnUserSettings()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760000" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Sub SetAllStaticStrings()
        Try


            ' Doubling ampersands makes the label show a literal "&" rather than a mnemonic
            ' underline; "A&B" becomes "A&&B" and displays "A&B".
            lbl_ObjektType.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectType.Replace("&", "&&")
            lbl_plavo.Text = str_UC_Djelatnik_PlavoInfo
            lbl_ObjektName.Text = varConfig_LICENCE_WORK.str_CONFIG_ObjectName.Replace("&", "&&")
            lbl_discount_stat.Text = str_PT_POPUST
            lbl_iznos_bez_popusta_static.Text = str_PT_IZNOS_BEZ_POPUSTA
            lbl_djel_static.Text = str_PT_DJELATNIK
            lbl_pov_nak_static.Text = str_PT_POVRATNA_NAKNADA
            lbl_pdv_static.Text = str_PT_PDV
            lbl_napomena_static.Text = str_PT_NAPOMENA
            lbl_pred_racun_broj_stat.Text = str_UC_Djelatnik_PredhodniRacun
            lbl_pred_racun_iznos_stat.Text = str_UC_Djelatnik_PredhodniRacunIznos
            lbl_F_option_1.Text = str_UC_Djelatnik_Foptions_1
            lbl_F_option_3.Text = str_UC_Djelatnik_Foptions_3

        Catch ex As Exception
            mod_log_ErrorFileWrite("2501119760001" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
