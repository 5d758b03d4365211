' Prints four warehouse reports on the POS receipt printer: stock on a given date, the inventory
' book for a period, the opening stock list, and the ZPC entries for one article. Each public
' method follows the same sequence: open the print interface, reset the printer, optionally print
' the company logo and the print time, then the shared header and captions. It then walks the rows
' of the report object's DataView or DataTable, prints the totals stored on that object, and
' finishes with the optional footer, a paper feed and the cut before closing the interface. Layout
' switches are read from the shared varConfig_IZGLED_RACUNA, varConfig_PRINT_OPTIONS and
' varConfig_FISKALIZACIJA settings at the moment each line is printed. Any exception is written to
' the error log under a numeric prefix, and the Catch block also calls
' StartOption_PRINT_INTERFACE_CLOSE, so the open call is paired on the failure path too.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System
Imports System.IO.Ports
Imports System.Collections.Generic


Partial Public Class cls_print_PRINTER_POS


#Region "MAIN FUNCTIONS"

    ''' <summary>
    ''' Prints the stock list for InObj.DateEnd: each row of DView_STANJE_SKLADISTA gives one line
    ''' with ar_naziv on the left and kol_stanje on the right, in the order the view already has.
    ''' The caller must have filled the view, the sort description and the filter texts; this method
    ''' only reads them and computes nothing.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_STANJE_NA_DAN_OSNOVNO(ByVal InObj As cls_sklad_REPORT_Stanje_Osnovno)
        ' Everything from opening the interface to the cut sits in one Try, so an exception part
        ' way through, such as a missing column in a row, stops printing at that point, is logged,
        ' and the interface is still closed.
        Try
            '################################################################################
            '### ARTIKAL NAZIV
            Dim STR_NAZIV As String = ""
            '### KOLICINA
            Dim DBL_KOLICINA As Double = 0.0
            '################################################################################

            Dim br As Integer = 0

            '### START PRINT
            StartOption_PRINT_INTERFACE_OPEN()

            '### START PRINT
            API_PRINT_RESET()
            '####################################################################################################
            '###   LOGO
            '####################################################################################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                '###  PRINT LOGO
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '####################################################################################################
            '###   HEADER
            '####################################################################################################
            MAIN_Print_HEADER()
            '####################################################################################################
            'Config_SHOW_VRIJEME_ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' The print time is Now at the moment of printing, not the report date, formatted
                ' as day.month.year with 24-hour hours and minutes; the report date itself follows
                ' under the captions.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '####################################################################################################
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_STANJE_SKLADISTA_1)
            ' The title is split over two bold centered lines, _1 and _2, followed by a third
            ' caption, rather than one long string.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_STANJE_SKLADISTA_2)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_OSNOVNO)
            '####################################################################################################
            API_PRINT_BOLD_1_Centered(str_PRINT_NaDan)
            ' DateEnd is printed with its time part, so a value passed with a zero time prints as
            ' "00:00" on the slip.
            API_PRINT_BOLD_1_Centered(InObj.DateEnd.ToString("dd.MM.yyyy HH:mm"))
            '####################################################################################################
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)
            '####################################################################################################
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(InObj.DView_STANJE_SKLADISTA.Count))
            '####################################################################################################
            'Filter_Main_Description
            If InObj.Filter_Main_Description <> "" Then
                ' The filter line appears only when Filter_Main_Description is non-empty, so an
                ' unfiltered report prints no filter label.
                API_PRINT_NORMAL_Centered(str_PT_FILTER & " " & InObj.Filter_Main_Description)
            End If
            'Filter_Search_Text
            If InObj.Filter_Search_Text <> "" Then
                ' Likewise the search text is printed only when one was entered.
                API_PRINT_NORMAL_Centered(str_PRINT_SEARCH_TEXT & " " & InObj.Filter_Search_Text)
            End If
            '####################################################################################################
            If InObj.DView_STANJE_SKLADISTA.Count <> 0 Then
                'Linija
                API_PRINT_NORMAL_Line_Full()
                'Grid Head
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL, str_PRINT_GR_HEAD_KOLICINA)
                'Linija
                API_PRINT_NORMAL_Line_Full()
                'LIST
                While br <= (InObj.DView_STANJE_SKLADISTA.Count - 1)
                    'STR_NAZIV
                    STR_NAZIV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.DView_STANJE_SKLADISTA(br)("ar_naziv"))
                    'DBL_KOLICINA
                    DBL_KOLICINA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DView_STANJE_SKLADISTA(br)("kol_stanje"))
                    '################################################################################################################################
                    'ispis
                    API_PRINT_NORMAL_LeftAndRight_Smart(STR_NAZIV, _
                                                        DBL_KOLICINA.ToString("####,##0.000"))
                    ' The quantity before this blank line uses "####,##0.000": 1234.5 prints as
                    ' 1,234.500 and 0 as 0.000, with the current culture's group and decimal
                    ' separators. The blank line separates one article from the next.
                    API_PRINT_NORMAL_Enter()
                    '################################################################################################################################
                    br += 1
                    '################################################################################################################################
                End While
                'Linija
                API_PRINT_NORMAL_Line_Full()
            End If

            '### FOOTER START
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                ' The blank line and footer text are printed only when the footer option is on;
                ' otherwise the report goes straight to the feed.
                API_PRINT_NORMAL_Enter()
                ' The footer text is a fixed string, not taken from InObj.
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            '### ENTER
            API_PRINT_NORMAL_Enter_Feed()

            ' Feed then cut is the order every report in this class uses; cutting before the feed
            ' would cut off before the closing blank lines are printed.
            API_PRINT_REZAC()

            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' The numeric prefix marks which report failed in the error log; ex.ToString() adds
            ' the exception type, message and stack trace on the following line.
            mod_log_ErrorFileWrite("4765344409" & vbCrLf & ex.ToString())
            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the inventory book for Date_START to Date_END: the opening Start_SALDO, one entry per
    ''' row of ResultListDView with Redni_Broj, Dokument_Datum, Opis_Knjizenja, Zaduzenje,
    ''' Razduzenje and Saldo, then the period totals held on InObj. Nothing is summed here; the
    ''' Saldo column and every total are printed exactly as stored, so they must already be computed
    ''' by whoever filled InObj.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_KNJIGA_POPISA(ByVal InObj As cls_sklad_REPORT_Knjiga_Popisa)
        ' The per-row locals are overwritten for each row; STR_Redni_Broj is an Integer despite
        ' its prefix and drives the -1 test that chooses the row layout.
        Try
            '################################################################################
            'RB
            Dim STR_Redni_Broj As Integer = 0
            'DAT
            Dim STR_Dokument_Datum As Date
            'OPIS
            Dim STR_Opis_Knjizenja As String = ""
            'ZAD
            Dim DBL_Ukupno_ZADUZENJE As Double = 0.0
            'RAZ
            Dim DBL_Ukupno_RAZDUZENJE As Double = 0.0
            'SALDO
            Dim DBL_SALDO As Double = 0.0

            '################################################################################
            Dim br As Integer = 0

            '### START PRINT
            StartOption_PRINT_INTERFACE_OPEN()

            '### START PRINT
            API_PRINT_RESET()
            '####################################################################################################
            '###   LOGO
            '####################################################################################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                '###  PRINT LOGO
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '####################################################################################################
            '###   HEADER
            '####################################################################################################
            MAIN_Print_HEADER()
            '####################################################################################################
            'Config_SHOW_VRIJEME_ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Printed only when the print-time option is on; the period line below is printed
                ' in every case.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '####################################################################################################
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_KNJIGA_POPISA)
            '####################################################################################################
            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            '####################################################################################################
            API_PRINT_BOLD_1_Centered(InObj.Date_START.ToString("dd.MM.yyyy") & "-" & InObj.Date_END.ToString("dd.MM.yyyy"))
            '####################################################################################################
            API_PRINT_NORMAL_Centered(str_PRINT_BR_UNOSA_U_LISTI & " " & CStr(InObj.ResultListDView.Count))
            '####################################################################################################
            API_PRINT_NORMAL_Enter()
            '####################################################################################################
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POCETNI_SALDO, _
                                                InObj.Start_SALDO.ToString("####,##0.00"))
            '####################################################################################################
            API_PRINT_NORMAL_Enter()
            ' When ResultListDView is empty, the column headings and rows are skipped, but the
            ' separator line, the opening balance above and the whole totals footer still print,
            ' so an empty period still produces a complete slip.
            If InObj.ResultListDView.Count <> 0 Then
                'Linija
                API_PRINT_NORMAL_Line_Full()
                'Grid Head
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ & " (" & str_PRINT_GR_HEAD_NADNEVAK & ")", str_PRINT_GR_HEAD_OPIS)
                'ZAD RAZ SAL TITLE
                API_PRINT_NORMAL_3_Columns_RightAlign(str_PRINT_GR_HEAD_ZADUZENJE, str_PRINT_GR_HEAD_RAZDUZENJE, str_PRINT_GR_HEAD_SALDO)
                'Linija
                API_PRINT_NORMAL_Line_Full()
                'LIST
                While br <= (InObj.ResultListDView.Count - 1)
                    '################################################################################################################################
                    'RB
                    STR_Redni_Broj = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(InObj.ResultListDView(br)("Redni_Broj"))
                    'DAT
                    STR_Dokument_Datum = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(InObj.ResultListDView(br)("Dokument_Datum"))
                    'OPIS
                    STR_Opis_Knjizenja = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.ResultListDView(br)("Opis_Knjizenja"))
                    'ZAD
                    DBL_Ukupno_ZADUZENJE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultListDView(br)("Zaduzenje"))
                    'RAZ
                    DBL_Ukupno_RAZDUZENJE = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultListDView(br)("Razduzenje"))
                    'SALDO
                    DBL_SALDO = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ResultListDView(br)("Saldo"))
                    '################################################################################################################################
                    '################################################################################################################################
                    '### ISPIS
                    If STR_Redni_Broj = -1 Then
                        ' A row whose Redni_Broj is -1 is printed without number, date, Zaduzenje
                        ' or Razduzenje: the left side is blank, Opis_Knjizenja goes on the right,
                        ' and the next line carries only Saldo. Any other number, including 0,
                        ' gets the full layout below.
                        API_PRINT_NORMAL_LeftAndRight_Smart("", _
                                                               STR_Opis_Knjizenja)
                        ' The empty strings keep the first two columns blank so that Saldo stays
                        ' aligned under the SALDO heading.
                        API_PRINT_NORMAL_3_Columns_RightAlign("", "", DBL_SALDO.ToString("####,##0.00"))
                        ' A blank line follows every entry in both layouts.
                        API_PRINT_NORMAL_Enter()
                    Else
                        ' Regular entries show "number (date time)" on the left, e.g. Redni_Broj
                        ' 12 prints as "12 (" followed by Dokument_Datum in dd.MM.yyyy HH:mm and
                        ' ")", with the description on the right.
                        API_PRINT_NORMAL_LeftAndRight_Smart(CStr(STR_Redni_Broj) & " (" & STR_Dokument_Datum.ToString("dd.MM.yyyy HH:mm") & ")", _
                                                               STR_Opis_Knjizenja)
                        ' Three right-aligned amounts go under the Zaduzenje, Razduzenje and Saldo
                        ' headings, each with two decimals: 1500 prints as 1,500.00 and -20.5 as
                        ' -20.50, with the current culture's separators.
                        API_PRINT_NORMAL_3_Columns_RightAlign(DBL_Ukupno_ZADUZENJE.ToString("####,##0.00"), DBL_Ukupno_RAZDUZENJE.ToString("####,##0.00"), DBL_SALDO.ToString("####,##0.00"))
                        API_PRINT_NORMAL_Enter()
                    End If
                    '################################################################################################################################
                    br += 1
                    '################################################################################################################################
                End While
            End If
            '################################################################################################################################
            'Linija 
            API_PRINT_NORMAL_Line_Full()
            '################################################################################################################################
            'PODNOZJE KNJIGE POPISA
            API_PRINT_NORMAL_Enter()

            '### Podnozje_DATA
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, _
                                                InObj.Ukupno_ZADUZENJE_PDV.ToString("####,##0.00"))
            ' The footer comes straight from InObj: the PDV pair first, then a blank line, then
            ' the plain Zaduzenje and Razduzenje totals, the approved discount and finally the
            ' bold total Saldo.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_RAZDUZENJE_PDV, _
                                                InObj.Ukupno_RAZDUZENJE_PDV.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            '### Podnozje_DATA
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE, _
                                                InObj.Ukupno_ZADUZENJE.ToString("####,##0.00"))
            ' Ukupno_RAZDUZENJE is printed as stored, with no recalculation from the listed rows.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_RAZDUZENJE, _
                                                InObj.Ukupno_RAZDUZENJE.ToString("####,##0.00"))
            ' Ukupno_ODOBREN_POPUST is printed between the Razduzenje total and the bold Saldo; it
            ' is not combined with the other totals here.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ODOBRENI_POPUST, _
                                                InObj.Ukupno_ODOBREN_POPUST.ToString("####,##0.00"))

            '### Podnozje_DATA
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_SALDO, _
                                                InObj.Ukupno_SALDO.ToString("####,##0.00"))


            '### FOOTER START
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                'White Space
                API_PRINT_NORMAL_Enter()
                '### FOOTER TEXT
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            '### ENTER
            API_PRINT_NORMAL_Enter_Feed()

            ' The same feed-then-cut order as the stock report.
            API_PRINT_REZAC()

            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' This prefix is also used by the opening-stock report, so the stack trace in the same
            ' log entry is what shows which method failed.
            mod_log_ErrorFileWrite("476550011" & vbCrLf & ex.ToString())
            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the opening-stock list from ArtikliDView. Each article gets its ar_naziv with ps_mpc
    ''' in brackets and ps_kolicina on the right, then a second line with its Zaduzenje amounts.
    ''' After the list come the count_* totals stored on InObj and, when v_U_Sustavu_PDV is true,
    ''' the tax recapitulation tables for NABAVA and PRODAJA. v_U_Sustavu_PDV is checked separately
    ''' for the heading, each row, the footer and the recapitulation, and each check chooses between
    ''' a three-value layout (VPC, PDV, MPC) and a two-value layout (VPC, MPC).
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_POCETNO_STANJE(ByVal InObj As cls_sklad_POCETNO_STANJE_List)
        ' The Zaduzenje locals hold one row's values at a time; nothing here adds them up, and the
        ' footer uses InObj's count_* fields instead.
        Try
            '################################################################################
            '### ARTIKAL NAZIV
            Dim STR_NAZIV As String = ""
            '### MPC
            Dim DBL_MPC As Double = 0.0
            '### KOLICINA
            Dim DBL_KOLICINA As Double = 0.0
            'ZAD1 CIJENA
            Dim DBL_Zaduzenje_VPC As Double = 0.0
            'ZAD1 PDV
            Dim DBL_Zaduzenje_PDV As Double = 0.0
            'ZAD1 MPC
            Dim DBL_Zaduzenje_MPC As Double = 0.0
            '################################################################################

            Dim br As Integer = 0

            '### START PRINT
            StartOption_PRINT_INTERFACE_OPEN()

            '### START PRINT
            API_PRINT_RESET()
            '####################################################################################################
            '###   LOGO
            '####################################################################################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                '###  PRINT LOGO
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '####################################################################################################
            '###   HEADER
            '####################################################################################################
            MAIN_Print_HEADER()
            '####################################################################################################################
            'Config_SHOW_VRIJEME_ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                ' Printed only when the print-time option is on, as in the other reports.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '####################################################################################################
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POCETNO_STANJE_1)
            ' As in the stock report, the title is split over two bold centered lines.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POCETNO_STANJE_2)
            '####################################################################################################
            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)
            '####################################################################################################
            API_PRINT_NORMAL_Centered(str_PRINT_BR_ARTIKALA_U_LISTI & " " & CStr(InObj.ArtikliDView.Count))
            '####################################################################################################
            If InObj.ArtikliDView.Count <> 0 Then

                'Linija
                API_PRINT_NORMAL_Line_Full()
                'Grid Head
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ARTIKAL & " (" & str_PRINT_GR_HEAD_CIJENA_MPC & ")", str_PRINT_GR_HEAD_KOLICINA)
                'ZAD2 TOTAL
                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                    ' The heading layout must match the row layout below: three right-aligned
                    ' columns when v_U_Sustavu_PDV is true, otherwise only VPC and MPC on one
                    ' left-and-right line, with PDV left out.
                    API_PRINT_NORMAL_3_Columns_RightAlign(str_PRINT_GR_HEAD_ZADUZENJE_VPC, str_PRINT_GR_HEAD_ZADUZENJE_PDV, str_PRINT_GR_HEAD_ZADUZENJE_MPC)
                Else
                    ' Without PDV, this two-value heading sits over rows printed with the same
                    ' left-and-right call.
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ZADUZENJE_VPC, str_PRINT_GR_HEAD_ZADUZENJE_MPC)
                End If
                'Linija
                API_PRINT_NORMAL_Line_Full()
                '### LIST START
                While br <= (InObj.ArtikliDView.Count - 1)
                    'ar_naziv
                    STR_NAZIV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.ArtikliDView(br)("ar_naziv"))
                    'ps_mpc
                    DBL_MPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliDView(br)("ps_mpc"))
                    'ps_kolicina
                    DBL_KOLICINA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliDView(br)("ps_kolicina"))
                    'Zaduzenje_VPC
                    DBL_Zaduzenje_VPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliDView(br)("ps_zaduzenje_vpc"))
                    'Zaduzenje_PDV
                    DBL_Zaduzenje_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliDView(br)("ps_zaduzenje_pdv"))
                    'Zaduzenje_MPC
                    DBL_Zaduzenje_MPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ArtikliDView(br)("ps_zaduzenje_mpc"))
                    '################################################################################################################################
                    'ispis
                    API_PRINT_NORMAL_LeftAndRight_Smart(STR_NAZIV & " (" & DBL_MPC.ToString("####,##0.00") & ")", DBL_KOLICINA.ToString("####,###0.000"))
                    '################################################################################################################################
                    'ZAD2 PDV
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        ' The row amounts follow the same v_U_Sustavu_PDV choice as the heading;
                        ' changing one branch without the other would put values under the wrong
                        ' heading. The name line before this formats the quantity with
                        ' "####,###0.000", which prints like "####,##0.000": 2.5 becomes 2.500 and
                        ' 12000 becomes 12,000.000.
                        API_PRINT_NORMAL_3_Columns_RightAlign(DBL_Zaduzenje_VPC.ToString("####,##0.00"), _
                                                              DBL_Zaduzenje_PDV.ToString("####,##0.00"), _
                                                              DBL_Zaduzenje_MPC.ToString("####,##0.00"))
                    Else
                        ' Without PDV, VPC goes on the left and MPC on the right, and
                        ' ps_zaduzenje_pdv, though read, is not shown.
                        API_PRINT_NORMAL_LeftAndRight_Smart(DBL_Zaduzenje_VPC.ToString("####,##0.00"), _
                                                            DBL_Zaduzenje_MPC.ToString("####,##0.00"))
                    End If
                    '################################################################################################################################
                    API_PRINT_NORMAL_Enter()
                    ' When this loop ends, br equals ArtikliDView.Count; the recapitulation loops
                    ' below reset it to 0 before reusing it.
                    br += 1
                    '################################################################################################################################
                End While
            End If
            'Linija 
            API_PRINT_NORMAL_Line_Full()
            'ZADUZENJE
            API_PRINT_NORMAL_Enter()

            '### Podnozje_DATA
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_NABAVA_PDV, _
                                                InObj.count_nabava_PDV.ToString("####,##0.00"))
            ' The footer totals come from InObj's count_* fields. The nabava PDV line above is
            ' printed whatever v_U_Sustavu_PDV says, unlike the Zaduzenje PDV line further down.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_UK_NABAVA_VPC, _
                                                InObj.count_nabava_VPC.ToString("####,##0.00"))
            ' The blank line separates the nabava totals from the Zaduzenje totals.
            API_PRINT_NORMAL_Enter()

            '### Podnozje_DATA
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPOV_NAK, _
                                                InObj.count_zad_POV_NAK.ToString("####,##0.00"))
            ' count_zad_POV_NAK and count_zad_VPC are printed in every case.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPC, _
                                                InObj.count_zad_VPC.ToString("####,##0.00"))

            '### Podnozje_DATA
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                ' Among the totals, only the Zaduzenje PDV line is hidden when v_U_Sustavu_PDV is
                ' false.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, _
                                                    InObj.count_zad_PDV.ToString("####,##0.00"))
            End If
            ' count_zad_MPC always closes the totals block.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_MPC, _
                                                InObj.count_zad_MPC.ToString("####,##0.00"))

            ' The tax recapitulation prints only when v_U_Sustavu_PDV is true, and each table only
            ' when its DataTable has rows. When v_U_Sustavu_PDV is false, no recapitulation prints
            ' even if the tables are filled.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                '####################################################################################################
                '#####    NABAVA
                If InObj.Rekapitulacija_Poreza_NABAVA.Rows.Count <> 0 Then
                    ' Each table starts with a blank line, two centered titles and a ruled heading
                    ' for the tax name, OSNOVICA and IZNOS columns.
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_NABAVA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    API_PRINT_NORMAL_Line_Full()
                    ' These locals are declared inside the If block, so the PRODAJA block below
                    ' can declare locals with the same names without a conflict.
                    Dim DBL_PDV As Double = 0.0
                    Dim DBL_OSNOVICA As Double = 0.0
                    Dim DBL_UKUPNO As Double = 0.0
                    Dim STR_NAZIV_POREZA As String = ""
                    ' This reset is needed because br still holds ArtikliDView.Count from the
                    ' article loop; without it this loop would not start at the first tax row.
                    br = 0
                    ' Each row prints gpdv_name, OSNOVICA and PDV in three columns, e.g. an
                    ' OSNOVICA of 200 and a PDV of 50 print as 200.00 and 50.00.
                    While br <= (InObj.Rekapitulacija_Poreza_NABAVA.Rows.Count - 1)
                        DBL_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_NABAVA.Rows(br)("PDV"))
                        DBL_OSNOVICA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_NABAVA.Rows(br)("OSNOVICA"))
                        DBL_UKUPNO = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_NABAVA.Rows(br)("UKUPNO"))
                        STR_NAZIV_POREZA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekapitulacija_Poreza_NABAVA.Rows(br)("gpdv_name"))
                        API_PRINT_NORMAL_3_Columns(STR_NAZIV_POREZA, DBL_OSNOVICA.ToString("####,##0.00"), DBL_PDV.ToString("####,##0.00"))
                        br += 1
                    End While
                    API_PRINT_NORMAL_Line_Full()
                End If

                '####################################################################################################
                '#####    PRODAJA
                If InObj.Rekapitulacija_Poreza_PRODAJA.Rows.Count <> 0 Then
                    ' The PRODAJA table uses the same layout as NABAVA and differs only in its
                    ' second title, str_PRINT_GR_HEAD_ZADUZENJE, and its source table.
                    API_PRINT_NORMAL_Enter()
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_ZADUZENJE)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_IZNOS)
                    API_PRINT_NORMAL_Line_Full()
                    Dim DBL_PDV As Double = 0.0
                    Dim DBL_OSNOVICA As Double = 0.0
                    Dim DBL_UKUPNO As Double = 0.0
                    Dim STR_NAZIV_POREZA As String = ""
                    ' Reset again, because after the NABAVA loop br equals that table's row count.
                    br = 0
                    While br <= (InObj.Rekapitulacija_Poreza_PRODAJA.Rows.Count - 1)
                        DBL_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(br)("PDV"))
                        DBL_OSNOVICA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(br)("OSNOVICA"))
                        DBL_UKUPNO = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(br)("UKUPNO"))
                        STR_NAZIV_POREZA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.Rekapitulacija_Poreza_PRODAJA.Rows(br)("gpdv_name"))
                        API_PRINT_NORMAL_3_Columns(STR_NAZIV_POREZA, DBL_OSNOVICA.ToString("####,##0.00"), DBL_PDV.ToString("####,##0.00"))
                        br += 1
                    End While
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            '### FOOTER START
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                'White Space
                API_PRINT_NORMAL_Enter()
                '### FOOTER TEXT
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            '### ENTER
            API_PRINT_NORMAL_Enter_Feed()

            ' The same feed-then-cut order as the other reports.
            API_PRINT_REZAC()

            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' This prefix is shared with the inventory-book report; the stack trace in the same
            ' entry names the method that failed.
            mod_log_ErrorFileWrite("476550011" & vbCrLf & ex.ToString())
            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the ZPC entries for one article, InObj.var_ArticleObj. Each row of result_DView gives
    ''' pcz_broj with pcz_nadnevak on the left and pcs_ar_zaduzenje_mpc on the right, followed by
    ''' the Zaduzenje totals stored on InObj. Unlike the other reports there is no check for an
    ''' empty view, so the column heading and both separator lines print even when result_DView has
    ''' no rows.
    ''' </summary>
    Public Sub MAIN_PRINT_SKLADISTE_ZPC_ZA_ARTIKAL(ByVal InObj As cls_sklad_SERVIS_Zpc_Za_Artikal)
        Try
            '### START PRINT
            StartOption_PRINT_INTERFACE_OPEN()

            '### START PRINT
            API_PRINT_RESET()
            '####################################################################################################
            '###   LOGO
            '####################################################################################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                '###  PRINT LOGO
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '####################################################################################################
            '###   HEADER
            '####################################################################################################
            MAIN_Print_HEADER()
            '####################################################################################################
            'Config_SHOW_VRIJEME_ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '####################################################################################################
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_ZPC_ZA_ARTIKAL)
            ' The article name printed as the bold subtitle comes from var_ArticleObj, not from
            ' the rows, and the rows are not checked against it.
            API_PRINT_BOLD_1_Centered(InObj.var_ArticleObj.naziv)
            '####################################################################################################
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & CStr(InObj.result_DView.Count))
            '####################################################################################################
            'Linija
            API_PRINT_NORMAL_Line_Full()
            'Grid Head
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_ZPC_BROJ & " (" & str_PRINT_GR_HEAD_NADNEVAK & ")", str_PRINT_GR_HEAD_ZAD_MPC)
            'Linija
            API_PRINT_NORMAL_Line_Full()
            '####################################################################################################
            'ZAD2 MPC
            Dim STR_Broj_decimala As Integer = 0
            ' Each row's pcz_nadnevak is printed with its time part in the left column.
            Dim STR_Nadnevak As Date
            Dim STR_Zaduzenje_MPC As Double = 0.0
            Dim br As Integer = 0
            While br <= (InObj.result_DView.Count - 1)
                ' The text from pcz_broj is assigned to an Integer local through VB's implicit
                ' conversion: "15" becomes 15, while text that cannot be converted raises an
                ' exception that ends the print in the Catch block.
                STR_Broj_decimala = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(InObj.result_DView(br)("pcz_broj"))
                STR_Nadnevak = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(InObj.result_DView(br)("pcz_nadnevak"))
                STR_Zaduzenje_MPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.result_DView(br)("pcs_ar_zaduzenje_mpc"))
                ' For example, pcz_broj 7 with a Zaduzenje MPC of 49.9 prints "7 (date time)" on
                ' the left and 49.90 on the right; unlike the other lists, there is no blank line
                ' between rows.
                API_PRINT_NORMAL_LeftAndRight_Smart(CStr(STR_Broj_decimala) & " (" & STR_Nadnevak.ToString("dd.MM.yyyy HH:mm") & ")", STR_Zaduzenje_MPC.ToString("####,##0.00"))
                br += 1
            End While
            'Linija
            API_PRINT_NORMAL_Line_Full()
            'ZADUZENJE
            API_PRINT_NORMAL_Enter()

            '### Podnozje_DATA
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_VPC, _
                                                InObj.Zaduzenje_VPC.ToString("####,##0.00"))
            ' The same PDV rule as the opening-stock footer: the PDV total appears only when
            ' v_U_Sustavu_PDV is true, while the VPC and MPC totals always print.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                '### Podnozje_DATA
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_PDV, _
                                                    InObj.Zaduzenje_PDV.ToString("####,##0.00"))
            End If
            '### Podnozje_DATA
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ZADUZENJE_MPC, _
                                                InObj.Zaduzenje_MPC.ToString("####,##0.00"))


            '### FOOTER START
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                'White Space
                API_PRINT_NORMAL_Enter()
                '### FOOTER TEXT
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If

            '### ENTER
            API_PRINT_NORMAL_Enter_Feed()

            ' The same feed-then-cut order as the other reports.
            API_PRINT_REZAC()

            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()

        Catch ex As Exception
            ' This report logs under its own prefix, followed by the full exception text.
            mod_log_ErrorFileWrite("476552311" & vbCrLf & ex.ToString())
            '### END PRINT
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

#End Region

End Class
