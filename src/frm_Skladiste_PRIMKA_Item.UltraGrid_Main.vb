' Sizes and places the bottom button bar and sets up the main article grid of this form. The
' button routine splits the panel width evenly among eleven buttons separated by a shared gap and
' lets the last button absorb rounding. The grid's InitializeLayout handler sets each column's
' caption, number format, width, alignment and order, then sets var_ListView_Index to 1 and calls
' StartOption_PRIKAZ. UltraGrid_Main_SETVIEW_1 is a public column preset that hides every column
' and shows a fixed subset at narrower widths. Every routine catches its own exceptions and logs
' them with a distinct numeric tag instead of letting them reach the caller.
Imports BluePOSM
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Gives all eleven buttons one common width and lines them up left to right, slot k starting
    ''' at k times (width + var_RazmakIzmedjuBotuna); each button keeps its current Y, so only
    ''' horizontal layout changes.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_EDIT()
        Try
            ' Must equal the number of buttons sized and placed below; adding or removing a button
            ' means changing this count and the slot multipliers together.
            Dim var_ButtonsNumber As Int32 = 11
            Dim var_Width_Temp, var_Width_Temp_2 As Int32
            var_Width_Temp = Panel_Bottom_Buttons.Width
            ' The / operator yields a Double that Math.Round rounds to even on ties; e.g. panel
            ' 1100 and gap 10 give (1100 - 9*10... ) precisely (1100 - 10*10) / 11 = 90.9, rounded
            ' to 91.
            var_Width_Temp_2 = Math.Round((var_Width_Temp - ((var_ButtonsNumber - 1) * var_RazmakIzmedjuBotuna)) / var_ButtonsNumber)
            UltraButton_Redoslijed.Width = var_Width_Temp_2
            UltraButton_Prikaz.Width = var_Width_Temp_2
            UltraButton_PonistiPrimku.Width = var_Width_Temp_2
            UltraButton_KnjizenjePrimke.Width = var_Width_Temp_2
            UltraButton_UpisStavke.Width = var_Width_Temp_2
            UltraButton_IzmjenaStavke.Width = var_Width_Temp_2
            UltraButton_BrisanjeStavke.Width = var_Width_Temp_2
            UltraButton_DetaljiStavke.Width = var_Width_Temp_2
            UltraButton_IzmjenaZaglavlja.Width = var_Width_Temp_2
            UltraButton_Totals.Width = var_Width_Temp_2
            UltraButton_Cancel.Width = var_Width_Temp_2
            ' Screen order differs from the width-assignment order above: Redoslijed, Prikaz,
            ' UpisStavke, IzmjenaStavke, BrisanjeStavke, DetaljiStavke, IzmjenaZaglavlja, Totals,
            ' KnjizenjePrimke, PonistiPrimku, Cancel.
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_Prikaz.Location = New Point(var_Width_Temp_2 + var_RazmakIzmedjuBotuna, UltraButton_Prikaz.Location.Y)
            UltraButton_UpisStavke.Location = New Point(2 * var_Width_Temp_2 + 2 * var_RazmakIzmedjuBotuna, UltraButton_UpisStavke.Location.Y)
            UltraButton_IzmjenaStavke.Location = New Point(3 * var_Width_Temp_2 + 3 * var_RazmakIzmedjuBotuna, UltraButton_IzmjenaStavke.Location.Y)
            UltraButton_BrisanjeStavke.Location = New Point(4 * var_Width_Temp_2 + 4 * var_RazmakIzmedjuBotuna, UltraButton_BrisanjeStavke.Location.Y)
            UltraButton_DetaljiStavke.Location = New Point(5 * var_Width_Temp_2 + 5 * var_RazmakIzmedjuBotuna, UltraButton_DetaljiStavke.Location.Y)
            UltraButton_IzmjenaZaglavlja.Location = New Point(6 * var_Width_Temp_2 + 6 * var_RazmakIzmedjuBotuna, UltraButton_IzmjenaZaglavlja.Location.Y)
            UltraButton_Totals.Location = New Point(7 * var_Width_Temp_2 + 7 * var_RazmakIzmedjuBotuna, UltraButton_Totals.Location.Y)
            UltraButton_KnjizenjePrimke.Location = New Point(8 * var_Width_Temp_2 + 8 * var_RazmakIzmedjuBotuna, UltraButton_KnjizenjePrimke.Location.Y)
            UltraButton_PonistiPrimku.Location = New Point(9 * var_Width_Temp_2 + 9 * var_RazmakIzmedjuBotuna, UltraButton_PonistiPrimku.Location.Y)
            UltraButton_Cancel.Location = New Point(10 * var_Width_Temp_2 + 10 * var_RazmakIzmedjuBotuna, UltraButton_Cancel.Location.Y)
            ' Stretches or shrinks Cancel so the row ends exactly at the panel's right edge; with
            ' the 1100/10 example Cancel starts at 10*101 = 1010 and gets width 90 instead of 91.
            UltraButton_Cancel.Width = var_Width_Temp - UltraButton_Cancel.Location.X
        Catch ex As Exception
            ' A failure is only logged, which can leave the buttons partly resized.
            mod_log_ErrorFileWrite("25346789" & vbCrLf & ex.ToString)
        End Try
    End Sub


    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the active row also selected; any exception here, for instance when there is
            ' no active row, is only logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("8520110020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UltraGrid_Main.KeyPress
        Try
            ' Only letters and digits start a search; space, punctuation and control keys such as
            ' Enter or Backspace leave the grid untouched.
            If Char.IsLetter(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then Exit Sub
            ' Passes the grid, the article-name column key and the typed character to the shared
            ' row-search helper.
            mod_ultra_grid_SelectRow_ByFirstLetter(UltraGrid_Main, "ar_naziv", e.KeyChar)
        Catch ex As Exception
            mod_log_ErrorFileWrite("8520110021" & vbCrLf & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Runs whenever the grid initializes its layout, so the whole column setup and the following
    ''' StartOption_PRIKAZ call are reapplied each time that event fires.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Called before the per-column calls so their settings are applied last.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands.Item(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands.Item(0).ColHeadersVisible = True
            ' Two header lines let the two-part captions below, joined with vbCrLf, show on
            ' separate rows.
            UltraGrid_Main.DisplayLayout.Bands.Item(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands.Item(0).GroupHeaderLines = 2

            ' Arguments are column key, caption, format string, width, two alignments, and a final
            ' number that runs 0 through 26 in this block with no gaps or repeats; text columns
            ' pass an empty format.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 80, HAlign.Left, HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 120, HAlign.Left, HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 40, HAlign.Left, HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA, "", 90, HAlign.Left, HAlign.Left, 3)
            ' Quantity uses N4, so 2.5 shows as 2.5000, while the money columns use N2 and show
            ' two decimals.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_kolicina", str_GridHeader_KOLICINA_U_JMJ_1 + vbCrLf + str_GridHeader_KOLICINA_U_JMJ_2, "N4", 40, HAlign.Right, HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_zavisni_trosak_vpc", str_GridHeader_ZAVISNI_TROSAK_1 + vbCrLf + str_GridHeader_ZAVISNI_TROSAK_2, "N2", 40, HAlign.Right, HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_NABAVNA_PDV_GRUPA_1 + vbCrLf + str_GridHeader_NABAVNA_PDV_GRUPA_2, "", 50, HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_cijena_vpc_osn", str_GridHeader_NABAVNA_VPC_OSN_1 + vbCrLf + str_GridHeader_NABAVNA_VPC_OSN_2, "N2", 40, HAlign.Right, HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_rabat", str_GridHeader_RABAT_POSTOTAK_1 + vbCrLf + str_GridHeader_RABAT_POSTOTAK_2, "N2", 40, HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_cijena_vpc", str_GridHeader_NABAVNA_VPC_1 + vbCrLf + str_GridHeader_NABAVNA_VPC_2, "N2", 40, HAlign.Right, HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_ar_cijena_mpc", str_GridHeader_NABAVNA_MPC_1 + vbCrLf + str_GridHeader_NABAVNA_MPC_2, "N2", 50, HAlign.Right, HAlign.Right, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_osnovica", str_GridHeader_OSNOVICA, "N2", 50, HAlign.Right, HAlign.Right, 11)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_pdv", str_GridHeader_PDV, "N2", 40, HAlign.Right, HAlign.Right, 12)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_ukupno", str_GridHeader_UKUPNO, "N2", 50, HAlign.Right, HAlign.Right, 13)
            ' The old PDV group, VPC and MPC columns (14 to 16) sit between the totals and the
            ' calculated margin and new-price columns (17 to 22).
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_old_name", str_GridHeader_STARA_PDV_GRUPA_1 + vbCrLf + str_GridHeader_STARA_PDV_GRUPA_2, "", 40, HAlign.Right, HAlign.Right, 14)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_old_vpc", str_GridHeader_STARA_VPC_1 + vbCrLf + str_GridHeader_STARA_VPC_2, "N2", 40, HAlign.Right, HAlign.Right, 15)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_old_mpc", str_GridHeader_STARA_MPC_1 + vbCrLf + str_GridHeader_STARA_MPC_2, "N2", 40, HAlign.Right, HAlign.Right, 16)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_marza_percent", str_GridHeader_MARZA + vbCrLf + str_GridHeader_PERCENT, "N2", 40, HAlign.Right, HAlign.Right, 17)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_marza_JMJ", str_GridHeader_MARZA + vbCrLf + str_GridHeader_JMJ, "N2", 40, HAlign.Right, HAlign.Right, 18)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_marza_ukupno", str_GridHeader_MARZA + vbCrLf + str_GridHeader_UKUPNO, "N2", 50, HAlign.Right, HAlign.Right, 19)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_calc_name", str_GridHeader_NOVA_PDV_GRUPA_1 + vbCrLf + str_GridHeader_NOVA_PDV_GRUPA_2, "", 50, HAlign.Right, HAlign.Right, 20)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_vpc", str_GridHeader_NOVA_VPC_1 + vbCrLf + str_GridHeader_NOVA_VPC_2, "N2", 50, HAlign.Right, HAlign.Right, 21)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_calc_mpc", str_GridHeader_NOVA_MPC_1 + vbCrLf + str_GridHeader_NOVA_MPC_2, "N2", 40, HAlign.Right, HAlign.Right, 22)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_tot_pov_naknada", str_GridHeader_UK_POV_NAK_1 + vbCrLf + str_GridHeader_UK_POV_NAK_2, "N2", 40, HAlign.Right, HAlign.Right, 23)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_vpc", str_GridHeader_ZADUZENJE_VPC_1 + vbCrLf + str_GridHeader_ZADUZENJE_VPC_2, "N2", 40, HAlign.Right, HAlign.Right, 24)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_pdv", str_GridHeader_ZADUZENJE_PDV_1 + vbCrLf + str_GridHeader_ZADUZENJE_PDV_2, "N2", 40, HAlign.Right, HAlign.Right, 25)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ps_zaduzenje_mpc", str_GridHeader_ZADUZENJE_MPC_1 + vbCrLf + str_GridHeader_ZADUZENJE_MPC_2, "N2", 40, HAlign.Right, HAlign.Right, 26)


            ' Set before StartOption_PRIKAZ is called, so any read of this field during that call
            ' sees 1.
            var_ListView_Index = 1
            StartOption_PRIKAZ()

        Catch ex As Exception
            mod_log_ErrorFileWrite("8520110022" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Shows 13 columns and leaves ps_ar_cijena_vpc_osn and every old, calculated, return-fee and
    ''' zaduzenje column hidden; widths are narrower than in InitializeLayout, e.g. ar_sifra 50
    ''' instead of 80.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_1()
        Try
            Dim TotalColumns_No As Int32
            Dim i As Int32 = 0
            TotalColumns_No = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            ' Hiding by index reaches every column in band 0, including any that InitializeLayout
            ' did not configure; with zero columns the loop does not run.
            For i = 0 To TotalColumns_No - 1 Step 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item(i).Hidden = True
            Next
            ' Lookup by key throws if the bound data lacks that column; the catch then skips every
            ' remaining step, so later columns stay hidden and keep their old widths.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ar_jmj").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_rabat").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_kolicina").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_zavisni_trosak_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_cijena_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_cijena_mpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_tot_osnovica").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_tot_pdv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_tot_ukupno").Hidden = False
            ' Only widths change here; the column order from InitializeLayout is left as it was.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ar_naziv").Width = 110
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ar_jmj").Width = 30
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ga_name").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_rabat").Width = 30
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_kolicina").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_zavisni_trosak_vpc").Width = 40
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_cijena_vpc").Width = 46
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("gpdv_name").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_ar_cijena_mpc").Width = 46
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_tot_osnovica").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_tot_pdv").Width = 45
            UltraGrid_Main.DisplayLayout.Bands(0).Columns.Item("ps_tot_ukupno").Width = 50
        Catch ex As Exception
            ' Logged only, so the caller gets no sign that the view was applied partly or not at
            ' all.
            mod_log_ErrorFileWrite("8520110023" & vbCrLf & ex.ToString)
        End Try
    End Sub



End Class
