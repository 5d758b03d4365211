' Prints two warehouse list reports on the POS receipt printer: one for a list of primke and one
' for a list of izdatnice. Both methods run the same pipeline: open the print interface, reset,
' optionally print the logo, print the shared header and caption, print the query parameters,
' print two lines per document row, print the totals, print the optional tax recap tables and
' footer, then feed, cut and close. The list object passed in already holds the filtered rows and
' precomputed sums, so these methods only read columns and format them. Module-level configuration
' flags, the VAT-system flag above all, decide which lines appear. Any exception is logged with a
' numeric code and the interface is closed, so output stops partway with no error raised to the
' caller.
Imports SGL2
Imports System.Net.Mail
Imports System.Windows.Forms

Imports System.Drawing
Imports System.Drawing.Printing
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mQRCodePrint
Imports BluePOSM.mFiskalizacija

Partial Public Class cls_print_PRINTER_POS

    ''' <summary>
    ''' Builds the primke list receipt from InObj. It reads rows from PrimkeDView, the supplier
    ''' filter and date range from QueryObj, and the printed sums from InObj's Iznos_* and count_*
    ''' members; nothing is summed here.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_LISTA_PRIMKI(ByVal InObj As BluePOSM.cls_sklad_PRIMKA_List)

        Try
            ' These row locals are overwritten on each pass of the document loop and are not reset
            ' between rows.
            Dim col_Num As Integer
            Dim col_DateTime As DateTime
            Dim col_Text As String
            Dim col_Double_1, col_Double_2 As Double

            Dim i As Integer = 0

            'STARTING PRINT INTERFACE
            StartOption_PRINT_INTERFACE_OPEN()
            ' Sent right after the interface opens and before any content, so all following print
            ' calls follow it; every API_PRINT call assumes the interface is already open.
            API_PRINT_RESET()

            'PRINT LOGO IMAGE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                ' The logo bitmap and its size come from configuration; the logo is printed above
                ' the shared header when the flag is set.
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            'PRINT DOKUMNET HEADER
            MAIN_Print_HEADER()
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Uses the moment of printing, not any document date, in day.month.year
                ' hours:minutes form.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            'PRINT DOKUMNET NAME
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_PRIMKI)
            ' When the configured primka naming value is nonzero, a blank line and the KALKULACIJA
            ' caption follow the list caption, so the receipt carries both titles.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV <> 0 Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_KALKULACIJA)
            End If

            'PRINT DOKUMNET PARAMETARS
            If InObj.QueryObj.Is_All = False Then
                ' Only date parts of the query range are printed; when Is_All is set, a fixed "all
                ' documents" line replaces the range.
                API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.QueryObj.DateStart.ToString("dd.MM.yyyy") & "-" & InObj.QueryObj.DateEnd.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_NORMAL_Centered(str_PRINT_SVI_DOKUMENTI)
            End If
            ' A Dobavljac_ID of -1 means the list is not filtered by supplier, so the supplier
            ' label and name are skipped.
            If InObj.QueryObj.Dobavljac_ID <> -1 Then
                API_PRINT_NORMAL_Centered(str_frmPrintA4_lbl_DOBAVLJAC)
                API_PRINT_NORMAL_Centered(InObj.QueryObj.Dobavljac_Name)
                API_PRINT_NORMAL_Enter()
            End If
            ' Counts the rows of the data view, so it matches exactly the rows printed by the loop
            ' below.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_PRIMKI_U_LISTI & " " & CStr(InObj.PrimkeDView.Count))
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ''##########################################
            'PRINT DOKUMNET DATA
            If InObj.PrimkeDView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()

                ' The two header lines mirror the two lines printed per row: number and booking
                ' date against supplier, then total against MPC charge.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ & " (" & str_PRINT_GR_HEAD_DAT_KNJIZENJA & ")", str_PRINT_GR_HEAD_DOBAVLJAC)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_UKUPNO, str_PRINT_GR_HEAD_ZADUZENJE_MPC)


                API_PRINT_NORMAL_Line_Full()

                For i = 0 To InObj.PrimkeDView.Count - 1
                    ' Each field goes through the DB-to-app conversion helpers instead of a direct
                    ' cast, so the row values are converted in one place before formatting.
                    col_Num = mod_convert_data_DB_To_APP_Get_INTEGER(InObj.PrimkeDView.Item(i).Item("pr_sys_broj"))
                    col_DateTime = mod_convert_data_DB_To_APP_Get_DATE(InObj.PrimkeDView.Item(i).Item("pr_datum_knjizenja"))
                    col_Text = mod_convert_data_DB_To_APP_Get_TEXT(InObj.PrimkeDView.Item(i).Item("do_name"))
                    col_Double_1 = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.PrimkeDView.Item(i).Item("pr_ukupno"))
                    col_Double_2 = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.PrimkeDView.Item(i).Item("pr_zaduzenje_mpc"))

                    ' Concatenating the integer with strings converts it implicitly; the booking
                    ' time is shown to the minute.
                    API_PRINT_NORMAL_LeftAndRight_Smart(col_Num & " (" & col_DateTime.ToString("dd.MM.yyyy HH:mm") & ")", col_Text)
                    ' "####,##0.00" always gives two decimals with grouping by the current
                    ' culture; for example 1234.5 becomes 1,234.50 under en-US and 1.234,50 under
                    ' hr-HR.
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(col_Double_1.ToString("####,##0.00"), col_Double_2.ToString("####,##0.00"))

                    ' A blank line after each document pair separates rows on the narrow paper.
                    API_PRINT_NORMAL_Enter()

                Next

            End If

            'PRINT TOTAL SUMM
            API_PRINT_NORMAL_Line_Full()
            ' The margin total is taken from InObj rather than accumulated in the loop, so it
            ' covers the whole list even though rows are printed separately.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MARZA_UKUPNO, InObj.Iznos_Marza.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_POV_NAK, InObj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00"))
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPC, InObj.Iznos_Zaduzenje_Netto.ToString("####,##0.00"))
            ' Outside the VAT system the PDV line is omitted, but the bold total below is printed
            ' either way.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, InObj.Iznos_Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_ZADUZENJE_UKUPNO, InObj.Iznos_Zaduzenje_Total.ToString("####,##0.00"))

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            ' A second block of base, PDV and total from InObj's count_* members, shown separately
            ' from the charge block above.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.count_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.count_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.count_UKUPNO.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            'PRINT COUNT ARTIKELS
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UKUPNAN_BROJ_STAVKI, InObj.count_STAVKE.ToString)


            'PRINT TABLE POREZ NABAVA
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' The purchase tax recap prints only for VAT-registered setups and only when the
                ' recap table has rows; otherwise nothing, not even its heading, appears.
                If InObj.RekapPoreza_DTable_NABAVA.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_NABAVA)

                    API_PRINT_NORMAL_Line_Full()
                    ' The header columns match the row order used below: tax name, base, then
                    ' amount.
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NAZIV_POREZA, _
                                                str_PRINT_GR_HEAD_OSNOVICA, _
                                                str_PRINT_GR_HEAD_IZNOS)
                    API_PRINT_NORMAL_Line_Full()

                    Dim col_Double_1_TOTAL_PDV As Double
                    Dim col_Double_2_TOTAL_OSNOVICA As Double
                    Dim col_Double_3_TOTAL As Double
                    Dim col_Text_NAME As String

                    For i = 0 To InObj.RekapPoreza_DTable_NABAVA.Rows.Count - 1

                        ' Recap values are read by column name from the table, so the query that
                        ' fills RekapPoreza_DTable_NABAVA must supply PDV, OSNOVICA, TOTAL and
                        ' gpdv_name.
                        col_Double_1_TOTAL_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.RekapPoreza_DTable_NABAVA.Rows(i).Item("PDV"))
                        col_Double_2_TOTAL_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.RekapPoreza_DTable_NABAVA.Rows(i).Item("OSNOVICA"))
                        col_Double_3_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.RekapPoreza_DTable_NABAVA.Rows(i).Item("TOTAL"))
                        col_Text_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.RekapPoreza_DTable_NABAVA.Rows(i).Item("gpdv_name"))

                        ' The PDV value goes in the third column, under the IZNOS header.
                        API_PRINT_NORMAL_3_Columns(col_Text_NAME, col_Double_2_TOTAL_OSNOVICA.ToString("####,##0.00"), col_Double_1_TOTAL_PDV.ToString("####,##0.00"))


                    Next

                    API_PRINT_NORMAL_Line_Full()

                End If
            End If

            'PRINT TABLE POREZ ZADUZENJE
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Same layout as the purchase recap, fed from the charge recap table; both tables
                ' are checked separately, so either can appear alone.
                If InObj.RekapPoreza_DTable_ZADUZENJE.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_ZADUZENJE)

                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NAZIV_POREZA, _
                                                str_PRINT_GR_HEAD_OSNOVICA, _
                                                str_PRINT_GR_HEAD_IZNOS)
                    API_PRINT_NORMAL_Line_Full()

                    Dim col_Double_1_TOTAL_PDV As Double
                    Dim col_Double_2_TOTAL_OSNOVICA As Double
                    Dim col_Double_3_TOTAL As Double
                    Dim col_Text_NAME As String

                    For i = 0 To InObj.RekapPoreza_DTable_ZADUZENJE.Rows.Count - 1

                        col_Double_1_TOTAL_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.RekapPoreza_DTable_ZADUZENJE.Rows(i).Item("PDV"))
                        col_Double_2_TOTAL_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.RekapPoreza_DTable_ZADUZENJE.Rows(i).Item("OSNOVICA"))
                        col_Double_3_TOTAL = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.RekapPoreza_DTable_ZADUZENJE.Rows(i).Item("TOTAL"))
                        col_Text_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.RekapPoreza_DTable_ZADUZENJE.Rows(i).Item("gpdv_name"))

                        API_PRINT_NORMAL_3_Columns(col_Text_NAME, col_Double_2_TOTAL_OSNOVICA.ToString("####,##0.00"), col_Double_1_TOTAL_PDV.ToString("####,##0.00"))

                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'PRINT INFO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' Feed and cut run before the interface is closed, so the last printed lines clear the
            ' cutter.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            'KILL DEVICE PRINT INTERFACE
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The numeric prefix tells this method's failures apart in the error log; closing the
            ' interface here releases it even after a mid-print failure, and the exception is not
            ' rethrown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("476550003" & vbCrLf & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the izdatnice list receipt from InObj. It differs from the primke list in several
    ''' ways: it prints no supplier filter, takes its caption from a configurable name, uses VPC,
    ''' PDV and MPC columns, and prints separate purchase and charge totals. Its tax recaps come
    ''' from data views instead of tables.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_LISTA_IZDATNICA(ByVal InObj As BluePOSM.cls_sklad_IZDATNICA_List)

        Try

            ' Locals start initialized and are overwritten for each row of Result_DView.
            Dim col_Num As Integer = 0
            Dim col_DateTime As DateTime = Nothing
            Dim col_Text As String = ""
            Dim col_Double_Vpc As Double = 0.0
            Dim col_Double_Pdv As Double = 0.0
            Dim col_Double_Mpc As Double = 0.0

            Dim i As Integer = 0

            'STARTING PRINT INTERFACE
            StartOption_PRINT_INTERFACE_OPEN()
            API_PRINT_RESET()

            'PRINT LOGO IMAGE
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            'PRINT DOKUMNET HEADER
            MAIN_Print_HEADER()
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            'PRINT DOKUMNET NAME
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV = "" Then
                API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_IZDATNICA)
            Else
                API_PRINT_BOLD_2_Centered(str_PRINT_CAP_LISTA & " " & varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_IZDATNICA_NAZIV)
            End If


            'PRINT DOKUMNET PARAMETARS
            If InObj.IsAll = False Then
                ' Date range fields sit directly on InObj here, not on a query object as in the
                ' primke list.
                API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.DateStart.ToString("dd.MM.yyyy") & "-" & InObj.DateEnd.ToString("dd.MM.yyyy"))
            Else
                API_PRINT_NORMAL_Centered(str_PRINT_SVI_DOKUMENTI)
            End If
            ' Count of the result view, matching the number of rows the loop prints.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_IZDATNICA_U_LISTI & " " & CStr(InObj.Result_DView.Count))
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)

            ''##########################################
            'PRINT DOKUMNET DATA
            If InObj.Result_DView.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()

                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ & " (" & str_PRINT_GR_HEAD_NADNEVAK & ")", str_PRINT_GR_HEAD_MJ_OTPREME)
                ' The second header line must use the same layout as the rows at the loop's VAT
                ' check, three columns with VAT and two without, or headings and values will not
                ' line up.
                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_TOT_VPC, str_PRINT_GR_HEAD_TOT_PDV, str_PRINT_GR_HEAD_TOT_MPC)
                Else
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_TOT_VPC, str_PRINT_GR_HEAD_TOT_MPC)
                End If
                API_PRINT_NORMAL_Line_Full()

                For i = 0 To InObj.Result_DView.Count - 1

                    ' Number, date and dispatch-place label come from the view; VPC, PDV and MPC
                    ' are converted even when PDV will not be printed.
                    col_Num = mod_convert_data_DB_To_APP_Get_INTEGER(InObj.Result_DView.Item(i).Item("iz_broj"))
                    col_DateTime = mod_convert_data_DB_To_APP_Get_DATE(InObj.Result_DView.Item(i).Item("iz_datum"))
                    col_Text = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Result_DView.Item(i).Item("mo_oznaka"))
                    col_Double_Vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i).Item("iz_vpc"))
                    col_Double_Pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i).Item("iz_pdv"))
                    col_Double_Mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Result_DView.Item(i).Item("iz_mpc"))


                    API_PRINT_NORMAL_LeftAndRight_Smart(col_Num & " (" & col_DateTime.ToString("dd.MM.yyyy HH:mm") & ")", col_Text)
                    ' Without VAT the PDV column is dropped and VPC and MPC are printed left and
                    ' right.
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        API_PRINT_NORMAL_3_Columns(col_Double_Vpc.ToString("####,##0.00"), col_Double_Pdv.ToString("####,##0.00"), col_Double_Mpc.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_LeftAndRight_Smart(col_Double_Vpc.ToString("####,##0.00"), col_Double_Mpc.ToString("####,##0.00"))
                    End If

                    API_PRINT_NORMAL_Enter()

                Next

            End If

            'PRINT TOTAL SUMM
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Enter()
            ' The return-fee total is printed unconditionally, before the purchase and charge
            ' blocks.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_POV_NAK, InObj.Count_POVRATNA_NAKNADA.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_NABAVA)
            ' The purchase block prints base, optional PDV and bold total from InObj's
            ' Count_Nabava_* values.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Nabava_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Nabava_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Nabava_UKUPNO.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_ZADUZENJE)
            ' The charge block repeats that layout from Count_Zaduzenje_* values, with the PDV
            ' line again hidden outside VAT.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00"))
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Count_Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00"))

            'PRINT TABLE POREZ NABAVA
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Purchase recap rows come from a data view; the section appears only with VAT and
                ' a non-empty view.
                If InObj.Rekap_Poreza_NABAVA_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_NABAVA)

                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, _
                                                str_PRINT_GR_HEAD_OSNOVICA, _
                                                str_PRINT_GR_HEAD_IZNOS)

                    Dim col_Double_1_TOTAL_PDV As Double
                    Dim col_Double_2_TOTAL_OSNOVICA As Double
                    Dim col_Text_NAME As String

                    For i = 0 To InObj.Rekap_Poreza_NABAVA_DView.Count - 1

                        ' Columns are read by name, so the view must expose gpdv_name, OSNOVICA
                        ' and PDV.
                        col_Text_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_NABAVA_DView.Item(i).Item("gpdv_name"))
                        col_Double_2_TOTAL_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_NABAVA_DView.Item(i).Item("OSNOVICA"))
                        col_Double_1_TOTAL_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_NABAVA_DView.Item(i).Item("PDV"))

                        API_PRINT_NORMAL_3_Columns(col_Text_NAME, col_Double_2_TOTAL_OSNOVICA.ToString("####,##0.00"), col_Double_1_TOTAL_PDV.ToString("####,##0.00"))

                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'PRINT TABLE POREZ ZADUZENJE
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Charge recap follows the same rule and layout as the purchase recap, from its
                ' own view.
                If InObj.Rekap_Poreza_ZADUZENJE_DView.Count <> 0 Then
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_REKAP_POREZA_ZADUZENJE)

                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_POREZ_NAZIV, _
                                                str_PRINT_GR_HEAD_OSNOVICA, _
                                                str_PRINT_GR_HEAD_IZNOS)

                    Dim col_Double_1_TOTAL_PDV As Double
                    Dim col_Double_2_TOTAL_OSNOVICA As Double
                    Dim col_Text_NAME As String

                    For i = 0 To InObj.Rekap_Poreza_ZADUZENJE_DView.Count - 1

                        col_Text_NAME = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekap_Poreza_ZADUZENJE_DView.Item(i).Item("gpdv_name"))
                        col_Double_2_TOTAL_OSNOVICA = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_DView.Item(i).Item("OSNOVICA"))
                        col_Double_1_TOTAL_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekap_Poreza_ZADUZENJE_DView.Item(i).Item("PDV"))

                        API_PRINT_NORMAL_3_Columns(col_Text_NAME, col_Double_2_TOTAL_OSNOVICA.ToString("####,##0.00"), col_Double_1_TOTAL_PDV.ToString("####,##0.00"))

                    Next

                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'PRINT INFO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            ' As in the primke list, feed and cut come before closing the interface.
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()

            'KILL DEVICE PRINT INTERFACE
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' A distinct log code separates this method's failures from the primke list; the
            ' interface is closed and the exception is swallowed.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("476550005" & vbCrLf & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try


    End Sub

End Class
