' Prints invoice-list reports on the POS receipt printer, one method per kind of list: a detailed
' list without line items, and three fiscalisation lists (unsigned invoices, paragon invoices, and
' invoices signed afterwards). Each method follows the same order: open the print interface, reset
' the printer, print the optional logo and the shared header, then the captions and filter lines,
' one block per invoice row, the totals, an optional footer, and finally feed, cut and close. Rows
' come from the data view on the passed list object, and totals are read ready-made from that
' object. Layout switches, the logo bitmap and all printed captions are shared global
' configuration and string values. The interface is opened first and closed on both the normal
' path and the error path, so any change must keep every API_PRINT call between those two points.
Imports Infragistics.Win.UltraWinGrid
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_COMPRESS
Imports BluePOSM.mod_convert_currency_croatian

Imports System.Drawing.Printing

Partial Public Class cls_print_PRINTER_POS
#Region "PREGLEDI - LISTE RACUNA"
    ''' <summary>
    ''' Prints the detailed invoice list: each invoice gets two lines, number with timestamp and VAT
    ''' with amount, followed by base, VAT and grand totals.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_LISTA_RACUNA_DETALJNO_BEZ_STAVKI(ByVal InObj As cls_preg_Racuni_DETALJNA_List)
        ' Any exception while reading rows or printing is caught below, where it is logged and the
        ' interface is closed, so the caller never sees an error.
        Try
            Dim loc_obj_ISPIS As String = ""

            Dim loc_dat_DATUM As Date = Nothing
            Dim loc_txt_VRIJEME As String = ""

            ' These hold the current row's amounts and are overwritten on every loop pass.
            Dim loc_iznos_RACUN As Double = 0
            Dim loc_iznos_RACUN_PDV As Double = 0

            Dim i As Integer = 0

            '******************************************************************************************************
            'POCETAK ISPISA 
            '******************************************************************************************************
            StartOption_PRINT_INTERFACE_OPEN()
            '******************************************************************************************************
            'LOGO ISPIS

            API_PRINT_RESET()
            ' The logo is printed only when enabled, with width and height taken from the
            ' receipt-layout configuration.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '******************************************************************************************************
            'LOGO INFORMACIJE
            MAIN_Print_HEADER()

            ' The print time comes from Now at the moment of printing, not from when the list was
            ' queried, and is shown to the minute only.
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)


            ' The filter line depends on how the list was selected. DNEVNO prints one day, PERIOD
            ' prints a date range, VRIJEME prints a range with hours and minutes, and BROJEVI
            ' prints an invoice-number range. There is no Case Else, so any other period type
            ' prints no filter line.
            Select Case InObj.enum_PeriodType
                Case Enum_Period_Type.DNEVNO
                    API_PRINT_BOLD_1_Centered(str_PRINT_ZaDan & " " & InObj.Selected_Day.ToString("dd.MM.yyyy"))
                Case Enum_Period_Type.PERIOD
                    API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                    API_PRINT_BOLD_1_Centered(InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))
                Case Enum_Period_Type.VRIJEME
                    API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
                    API_PRINT_NORMAL_Centered(InObj.Selected_Day_START.ToString("dd.MM.yyyy HH:mm") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy HH:mm"))
                Case Enum_Period_Type.BROJEVI
                    API_PRINT_NORMAL_Centered(str_PRINT_ZA_INTERVAL_BROJEVA)
                    API_PRINT_BOLD_1_Centered(InObj.BrRacuna_START.ToString & "-" & InObj.BrRacuna_END.ToString)
            End Select

            ' The printed count comes from the dataset table's row count, the same bound the loop
            ' below uses.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DSet.Tables(0).Rows.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)


            ' On an empty list, the column header, the separators and the rows are all skipped,
            ' but the totals block below still prints InObj's totals.
            If InObj.ListaRacuna_DSet.Tables(0).Rows.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                ' The column header is two lines, matching the two lines printed for each invoice:
                ' number and time first, then VAT and amount.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_VRIJEME)
                API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_IZNOS)

                API_PRINT_NORMAL_Line_Full()
                ' The loop bound comes from Tables(0), but values are read by index from
                ' ListaRacuna_Zaglavlje_DView, so rows print in the view's order. The view must
                ' hold at least as many entries as the table, or Item(i) throws and the catch path
                ' ends the print.
                For i = 0 To InObj.ListaRacuna_DSet.Tables(0).Rows.Count - 1
                    ' rz_broj_full is the invoice number text printed on the left of the first
                    ' line.
                    loc_obj_ISPIS = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_Zaglavlje_DView.Item(i).Item("rz_broj_full"))
                    '...VRIJEME
                    loc_dat_DATUM = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_Zaglavlje_DView.Item(i).Item("rz_vrijeme"))

                    ' rz_pdv and rz_iznos are converted to Double here and only formatted below,
                    ' with no arithmetic on them.
                    loc_iznos_RACUN_PDV = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_Zaglavlje_DView.Item(i).Item("rz_pdv"))
                    loc_iznos_RACUN = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_Zaglavlje_DView.Item(i).Item("rz_iznos"))


                    ' Gives a timestamp to the second: two-digit day and month, four-digit year,
                    ' and a 24-hour clock.
                    loc_txt_VRIJEME = loc_dat_DATUM.ToString("dd.MM.yyyy HH:mm:ss")

                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_obj_ISPIS, loc_txt_VRIJEME)

                    ' The VAT column holds a figure only when the business is configured as in the
                    ' VAT system. Otherwise "-" takes its place, so the amount stays right-aligned
                    ' in the same spot.
                    If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                        ' "####,##0.00" gives group separators and exactly two decimals using the
                        ' current culture's separators. For example, 1234.5 prints as 1,234.50
                        ' under an English-style culture, and 0 prints as 0.00.
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(loc_iznos_RACUN_PDV.ToString("####,##0.00"), loc_iznos_RACUN.ToString("####,##0.00"))
                    Else
                        API_PRINT_NORMAL_LeftAndRight_RightAlign("-", loc_iznos_RACUN.ToString("####,##0.00"))
                    End If

                Next

                API_PRINT_NORMAL_Line_Full()
            End If
            '***************************************************************************************
            'INFORMACIJE O UKUPNOM IZNOSV
            API_PRINT_NORMAL_Enter()
            ' The totals come from InObj, not from summing the printed rows here, so they hold
            ' whatever the list object computed.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.TOT_Osnovica.ToString("####,##0.00"))

            ' The VAT total line follows the same VAT-system switch as the per-row VAT column.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.TOT_Total_PDV.ToString("####,##0.00"))

            ' The grand total is printed in bold as the last figure of the report.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            ' The optional footer text is preceded by a blank line to separate it from the totals.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            '***************************************************************************************
            'PODNOZJE RACUNA
            API_PRINT_NORMAL_Enter_Feed()
            ' The paper is fed before the cut, so the last printed line clears the cutter.
            API_PRINT_REZAC()
            '=======================================================================================
            'ZATVARANJE INTERFACE-A
            StartOption_PRINT_INTERFACE_CLOSE()
            '*******************************************************************************************************************************

        Catch ex As Exception
            ' The log entry starts with a fixed numeric code, different in each method of this
            ' file, followed by the full exception text. The interface is still closed so the
            ' printer is not left open after a failure.
            mod_log_ErrorFileWrite("474200024" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
#End Region
#Region "PREGLEDI - FISKALIZACIJA"
    ''' <summary>
    ''' Prints the fiscalisation list of unsigned invoices. Each invoice gets a three-line block
    ''' (number with amount, time with the np_name value, then the JIR text) followed by a blank
    ''' line.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_FISKALIZACIJA_NEPOTPISANI_RACUNI(ByVal InObj As cls_preg_Racuni_FISK_NEPOTPISANI_List)
        Try
            Dim loc_obj_ISPIS As String = ""
            Dim loc_obj_BROJ_RACUNA As String = ""
            Dim loc_obj_JIR_BROJ As String = ""

            Dim loc_dat_DATUM As Date = Nothing
            Dim loc_txt_VRIJEME As String = ""

            Dim loc_iznos_RACUN As Double = 0

            Dim i As Integer = 0

            '******************************************************************************************************
            'POCETAK ISPISA 
            '******************************************************************************************************
            StartOption_PRINT_INTERFACE_OPEN()
            '******************************************************************************************************
            'LOGO ISPIS

            API_PRINT_RESET()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '******************************************************************************************************
            'LOGO INFORMACIJE
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)
            ' A second bold caption marks this as the unsigned-invoice variant of the list.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_NEPOTPISANI)

            ' Unlike the detailed list, the period line here always shows a start-to-end date
            ' range, with no choice by period type.
            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            ' Here the count comes from the view itself, which is also the loop bound, so count
            ' and printed rows agree.
            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)


            If InObj.ListaRacuna_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                ' The three header lines match the three lines printed for each invoice:
                ' number/amount, time/payment-type column, then JIR.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)

                API_PRINT_NORMAL_Line_Full()
                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    loc_obj_ISPIS = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    '...VRIJEME
                    loc_dat_DATUM = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    loc_obj_JIR_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))
                    ' The np_name column is printed on the right of the time line, under the
                    ' payment-type header.
                    loc_obj_BROJ_RACUNA = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))
                    loc_iznos_RACUN = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))
                    ' An empty JIR is replaced with "-", so the third line of each block always
                    ' shows visible text.
                    If loc_obj_JIR_BROJ = "" Then loc_obj_JIR_BROJ = "-"

                    loc_txt_VRIJEME = loc_dat_DATUM.ToString("dd.MM.yyyy HH:mm:ss")

                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_obj_ISPIS, loc_iznos_RACUN.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_txt_VRIJEME, loc_obj_BROJ_RACUNA)
                    API_PRINT_NORMAL(loc_obj_JIR_BROJ)
                    ' The blank line separates invoice blocks, since each spans several lines.
                    API_PRINT_NORMAL_Enter()

                Next

                API_PRINT_NORMAL_Line_Full()
            End If
            '***************************************************************************************
            'INFORMACIJE O UKUPNOM IZNOSV
            API_PRINT_NORMAL_Enter()
            ' Only the grand total is printed for fiscalisation lists, with no base or VAT lines
            ' and no VAT-system switch.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            '***************************************************************************************
            'PODNOZJE RACUNA
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            '=======================================================================================
            'ZATVARANJE INTERFACE-A
            StartOption_PRINT_INTERFACE_CLOSE()
            '*******************************************************************************************************************************

        Catch ex As Exception
            ' As in the other methods, the error is logged with this method's own fixed code, and
            ' the interface is closed without rethrowing.
            mod_log_ErrorFileWrite("474232123" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
    ''' <summary>
    ''' Prints the fiscalisation list of paragon invoices. It uses the same layout as the unsigned
    ''' list, plus a fourth line per invoice with the paragon number.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_FISKALIZACIJA_PARAGON_RACUNI(ByVal InObj As cls_preg_Racuni_FISK_PARAGON_List)
        Try
            Dim loc_obj_ISPIS As String = ""
            Dim loc_obj_BROJ_RACUNA As String = ""
            Dim loc_obj_JIR_BROJ As String = ""
            Dim loc_obj_Paragon_BROJ As String = ""

            Dim loc_dat_DATUM As Date = Nothing
            Dim loc_txt_VRIJEME As String = ""

            Dim loc_iznos_RACUN As Double = 0

            Dim i As Integer = 0

            '******************************************************************************************************
            'POCETAK ISPISA 
            '******************************************************************************************************
            StartOption_PRINT_INTERFACE_OPEN()
            '******************************************************************************************************
            'LOGO ISPIS

            API_PRINT_RESET()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '******************************************************************************************************
            'LOGO INFORMACIJE
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)
            ' The second caption names the paragon variant of the list.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PARAGON)

            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)


            If InObj.ListaRacuna_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)
                ' The extra header line matches the paragon-number line added to each invoice
                ' block.
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_PARAGON_BROJ)

                API_PRINT_NORMAL_Line_Full()
                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    loc_obj_ISPIS = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    '...VRIJEME
                    loc_dat_DATUM = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    loc_obj_JIR_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))
                    loc_obj_BROJ_RACUNA = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))
                    ' rz_fis_paragon_broj is read as text, and missing values are handled by the
                    ' placeholder rule below.
                    loc_obj_Paragon_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_paragon_broj"))

                    loc_iznos_RACUN = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))
                    If loc_obj_JIR_BROJ = "" Then loc_obj_JIR_BROJ = "-"
                    ' An empty paragon number, like an empty JIR, prints as "-", so every block
                    ' keeps four filled lines.
                    If loc_obj_Paragon_BROJ = "" Then loc_obj_Paragon_BROJ = "-"


                    loc_txt_VRIJEME = loc_dat_DATUM.ToString("dd.MM.yyyy HH:mm:ss")

                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_obj_ISPIS, loc_iznos_RACUN.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_txt_VRIJEME, loc_obj_BROJ_RACUNA)
                    API_PRINT_NORMAL(loc_obj_JIR_BROJ)
                    ' The paragon number prints after the JIR, in the same order as the header
                    ' lines.
                    API_PRINT_NORMAL(loc_obj_Paragon_BROJ)
                    API_PRINT_NORMAL_Enter()

                Next

                API_PRINT_NORMAL_Line_Full()
            End If
            '***************************************************************************************
            'INFORMACIJE O UKUPNOM IZNOSV
            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            '***************************************************************************************
            'PODNOZJE RACUNA
            API_PRINT_NORMAL_Enter_Feed()
            API_PRINT_REZAC()
            '=======================================================================================
            'ZATVARANJE INTERFACE-A
            StartOption_PRINT_INTERFACE_CLOSE()
            '*******************************************************************************************************************************

        Catch ex As Exception
            ' The failure is logged with this method's own fixed code and the interface is closed.
            ' Nothing is rethrown, so an interrupted printout only shows up in the log.
            mod_log_ErrorFileWrite("4744478923" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
    ''' <summary>
    ''' Prints the fiscalisation list of invoices signed afterwards, using the unsigned list's
    ''' layout: a three-line block per invoice and a grand total.
    ''' </summary>
    Public Sub MAIN_PRINT_PREGLEDI_FISKALIZACIJA_NAKNADNO_POTPISANI_RACUNI(ByVal InObj As cls_preg_Racuni_FISK_NAKNADNO_POTPISANI_List)
        Try
            Dim loc_obj_ISPIS As String = ""
            Dim loc_obj_BROJ_RACUNA As String = ""
            Dim loc_obj_JIR_BROJ As String = ""

            Dim loc_dat_DATUM As Date = Nothing
            Dim loc_txt_VRIJEME As String = ""

            Dim loc_iznos_RACUN As Double = 0

            Dim i As Integer = 0

            '******************************************************************************************************
            'POCETAK ISPISA 
            '******************************************************************************************************
            StartOption_PRINT_INTERFACE_OPEN()
            '******************************************************************************************************
            'LOGO ISPIS

            API_PRINT_RESET()
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            '******************************************************************************************************
            'LOGO INFORMACIJE
            MAIN_Print_HEADER()

            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA Then API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_LISTA_RACUNA)
            ' The second caption names the signed-afterwards variant of the list.
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_NAKNADNO_POTPISANI)

            API_PRINT_NORMAL_Centered(str_PRINT_RAZDOBLJE & " " & InObj.Selected_Day_START.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_END.ToString("dd.MM.yyyy"))

            API_PRINT_NORMAL_Centered(str_PRINT_BR_RACUNA_U_LISTI & " " & InObj.ListaRacuna_DView.Count)

            API_PRINT_NORMAL_Centered(InObj.SortBy_Description)


            If InObj.ListaRacuna_DView.Count <> 0 Then
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_BROJ_RACUNA, str_PRINT_GR_HEAD_IZNOS)
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_VRIJEME, str_PRINT_GR_HEAD_VRSTA_PLACANJA)
                ' The JIR header matches the third line of each invoice block. Here the JIR is
                ' expected to be filled after signing, but empty values still print as "-".
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_JIR)

                API_PRINT_NORMAL_Line_Full()
                For i = 0 To InObj.ListaRacuna_DView.Count - 1
                    loc_obj_ISPIS = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_broj_full"))
                    '...VRIJEME
                    loc_dat_DATUM = mod_convert_data_DB_To_APP_Get_DATE(InObj.ListaRacuna_DView.Item(i).Item("rz_vrijeme"))
                    loc_obj_JIR_BROJ = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("rz_fis_jir"))
                    loc_obj_BROJ_RACUNA = mod_convert_data_DB_To_APP_Get_TEXT(InObj.ListaRacuna_DView.Item(i).Item("np_name"))
                    loc_iznos_RACUN = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.ListaRacuna_DView.Item(i).Item("rz_iznos"))
                    ' The same placeholder rule applies as in the other fiscalisation lists, so a
                    ' row without a JIR still prints "-".
                    If loc_obj_JIR_BROJ = "" Then loc_obj_JIR_BROJ = "-"

                    loc_txt_VRIJEME = loc_dat_DATUM.ToString("dd.MM.yyyy HH:mm:ss")

                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_obj_ISPIS, loc_iznos_RACUN.ToString("####,##0.00"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(loc_txt_VRIJEME, loc_obj_BROJ_RACUNA)
                    API_PRINT_NORMAL(loc_obj_JIR_BROJ)
                    API_PRINT_NORMAL_Enter()

                Next

                API_PRINT_NORMAL_Line_Full()
                ' Only this list adds an extra blank line after the closing separator, so together
                ' with the next line two blank lines come before the totals.
                API_PRINT_NORMAL_Enter()
            End If
            '***************************************************************************************
            'INFORMACIJE O UKUPNOM IZNOSV
            API_PRINT_NORMAL_Enter()
            ' The total is read from InObj.TOT_Total rather than summed from the rows printed
            ' above.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.TOT_Total.ToString("####,##0.00"))

            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            '***************************************************************************************
            'PODNOZJE RACUNA
            API_PRINT_NORMAL_Enter_Feed()
            ' As in the other reports, the paper is fed and then cut before the interface is
            ' closed.
            API_PRINT_REZAC()
            '=======================================================================================
            'ZATVARANJE INTERFACE-A
            StartOption_PRINT_INTERFACE_CLOSE()
            '*******************************************************************************************************************************

        Catch ex As Exception
            ' The error is logged with this method's own fixed code, and the interface is closed
            ' so a later print can open it again.
            mod_log_ErrorFileWrite("474789123" & vbNewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
#End Region
End Class
