' Runs the one-time setup of the administrator control: it clears status labels, loads static
' strings, configures the toolbar, lays out each group box and the bottom panel, and then shows
' the GUI in normal view. Setup stops at the first exception, which is logged rather than
' rethrown.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors

Imports Microsoft.Win32


Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

#Region "MAIN_INIT"
    Public Sub MAIN_INIT_____A_L_L()
        Try
            ' The info and time labels start empty before any other setup runs.
            lbl_nefiskal_racuni_info.Text = ""
            lbl_nefiskal_napojnice_info.Text = ""
            lbl_nefiskal_eracuni_info.Text = ""
            lbl_time.Text = ""

            Call SetAllStaticStrings()

            Call Me.MainToolBar_Set_DropDownButtonsToolItems_BasedOnConfig()

            ' The resize handlers are called directly with Nothing for sender and event args, so
            ' they must not use either one. This applies their layout once without a real resize
            ' event.
            Call GroupBox_OsnovniPodaci_Resize(Nothing, Nothing)
            Call GroupBox_Pregledi_Resize(Nothing, Nothing)
            Call GroupBox_Izvjestaji_Resize(Nothing, Nothing)
            Call GroupBox_Skladiste_Resize(Nothing, Nothing)
            Call GroupBox_Management_Resize(Nothing, Nothing)
            Call GroupBox_Servis_Resize(Nothing, Nothing)

            Call Panel_Bottom_Resize(Nothing, Nothing)

            Call Me.SetAllButtons_ACCEPT_FOCUS()


            Call Me.Display_GUI()


            Call Me.SetView_NORMAL()

            ' The fiscalization setting labels are cleared and hidden for every user type except
            ' BLAGAJNA. For BLAGAJNA they keep whatever the earlier calls set.
            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM <> mod_CONSTANTS.Enum_KORISNIK_INDEX.BLAGAJNA Then
                lbl_fiskalizacija_settings.Text = ""
                lbl_certifikat_settings.Text = ""
                lbl_nap_posl_prostor_settings.Text = ""
                lbl_nap_uredaj_settings.Text = ""

                lbl_fiskalizacija_settings.Visible = False
                lbl_certifikat_settings.Visible = False
                lbl_nap_posl_prostor_settings.Visible = False
                lbl_nap_uredaj_settings.Visible = False
            End If

        Catch ex As Exception
            ' Error code 90100 marks failures from this setup. Any steps after the failing one are
            ' skipped.
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("90100" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region 'MAIN_INIT

End Class
