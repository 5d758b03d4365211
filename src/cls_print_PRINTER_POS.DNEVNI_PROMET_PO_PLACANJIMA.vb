' Prints a daily turnover report, grouped by day and by payment, to a POS printer by calling the
' API_PRINT_* routines one after another, so the order of calls is the order of lines on the
' paper. All data comes from InObj: its per-day table gives the body, and its totals object
' supplies the grand totals, two payment breakdown tables and the tax recap. A wait form is opened
' before printing and closed at the end, or in the error handler. Whether the VAT columns and
' recap appear depends on varConfig_FISKALIZACIJA.v_U_Sustavu_PDV.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class cls_print_PRINTER_POS
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub MAIN_PRINT_IZVJ_DNEVNI_PROMET_PO_DANIMA_PO_PLACANJIMA(ByVal InObj As cls_izvj_List_DNEVNI_PROMETI_Placanja)
        Try

            ' Set from each row's StartIndex column; a True row opens a new day block, while a
            ' False row only adds a payment line under the current block. The 0 initialiser
            ' converts implicitly to False.
            Dim rz_brojRacuna_priv_Temp As Boolean = 0
            ' Nothing for a Date gives Date.MinValue; the value is always overwritten before it is
            ' printed.
            Dim rz_dan_Temp As Date = Nothing
            Dim rz_brojRacuna_Temp As Integer = 0
            Dim OSNOVICA_Temp As Double = 0
            Dim POV_NAK_Temp As Double = 0
            Dim PDV_Temp As Double = 0
            Dim TOTAL_Temp As Double = 0
            Dim GPDV_NAME_Temp As String = ""
            Dim PocetniRacunFull_Temp As String = ""
            Dim ZavrsniRacunFull_Temp As String = ""
            Dim PLACANJE_NAME_Temp As String = ""
            Dim PLACANJE_TOTAL_Temp As Double = 0

            ' Shared loop counter, reused later by the tax recap loop.
            Dim ipom As Integer = 0

            ' Opened first so that both the normal path and the Catch block have a form to close.
            StartOption_PRINT_INTERFACE_OPEN() 'open Wait form 

            '/now PRINT
            API_PRINT_RESET()

            ' The logo is printed only when configured, and it goes before the shop header.
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            MAIN_Print_HEADER()

            'print info about time of printing
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Uses the local clock at the moment of printing, not the report period.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '///HEADER
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNI_PROMET_DANI_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_DNEVNI_PROMET_DANI_2)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_PO_PLACANJIMA)
            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' The selected period is printed as start-end, both as dd.MM.yyyy.
            API_PRINT_BOLD_1_Centered(InObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & InObj.Selected_Day_End.ToString("dd.MM.yyyy"))

            '//------
            API_PRINT_NORMAL_Enter()

            'ispiši broj stavki u listi
            API_PRINT_NORMAL_Centered(str_PRINT_BR_STAVKI_U_LISTI & " " & InObj.ListaPrometaDView.Count)

            ' The item count printed above comes from ListaPrometaDView, whereas the rows printed
            ' here come from this DataTable.
            If InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows.Count <> 0 Then
                '//------
                API_PRINT_NORMAL_Line_Full()
                ' These three header lines match, in order, the three lines each day block prints
                ' below: day/count/total, first/last receipt, and base/fee/VAT.
                API_PRINT_NORMAL_3_Columns(str_PRINT_GR_HEAD_NADNEVAK, str_PRINT_GR_HEAD_BR_RAC, str_PRINT_GR_HEAD_UKUPNO)
                API_PRINT_NORMAL_LeftAndRight_Smart("   " & str_PRINT_GR_HEAD_POCETNI_RACUN, str_PRINT_GR_HEAD_ZAVRSNI_RACUN)
                API_PRINT_NORMAL_3_Columns_RightAlign(str_PRINT_GR_HEAD_OSNOVICA, str_PRINT_GR_HEAD_POV_NAK, str_PRINT_GR_HEAD_PDV)
                API_PRINT_NORMAL_Line_Full()

                ' Every column is read for every row, even when only the payment line will be
                ' printed.
                For ipom = 0 To InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows.Count - 1
                    rz_brojRacuna_priv_Temp = mod_convert_data_DB_To_APP_Get_BOOLEAN(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("StartIndex"))
                    rz_dan_Temp = mod_convert_data_DB_To_APP_Get_DATE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("rz_dan"))
                    POV_NAK_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("POV_NAK"))
                    ' The value is read as a Double and implicitly converted to Integer, so VB
                    ' rounds it (2.5 becomes 2, 3.5 becomes 4).
                    rz_brojRacuna_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("BR_RACUNA"))
                    OSNOVICA_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("OSNOVICA"))
                    PDV_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("PDV"))
                    TOTAL_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("TOTAL"))
                    PocetniRacunFull_Temp = mod_convert_data_DB_To_APP_Get_TEXT(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("PocetniRacunFull"))
                    ZavrsniRacunFull_Temp = mod_convert_data_DB_To_APP_Get_TEXT(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("ZavrsniRacunFull"))
                    PLACANJE_NAME_Temp = mod_convert_data_DB_To_APP_Get_TEXT(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("PLACANJE_NAME"))
                    PLACANJE_TOTAL_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.DnevniPrometPoDanima_Po_Placanjima_DTable.Rows(ipom).Item("PLACANJE_TOTAL"))
                    '"StartIndex", "rz_dan", "OSNOVICA", "PDV", "TOTAL", "POV_NAK", "PocetniRacunFull", "ZavrsniRacunFull"
                    If rz_brojRacuna_priv_Temp = True Then
                        ' A day block is printed only for rows flagged as a group start, so a day
                        ' with two payment methods gives one block followed by two payment lines.
                        API_PRINT_NORMAL_Line_Full()
                        ' The format ####,##0.00 groups thousands and keeps two decimals, so
                        ' 1234.5 prints as 1,234.50 in a culture using comma and point; the
                        ' separators follow the current culture.
                        API_PRINT_NORMAL_3_Columns(rz_dan_Temp.ToString("dd.MM.yyyy"), rz_brojRacuna_Temp, TOTAL_Temp.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_Smart("   " & PocetniRacunFull_Temp, ZavrsniRacunFull_Temp)

                        ' Outside the VAT system the VAT column prints "-", so the three-column
                        ' layout stays aligned with the header.
                        If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                            API_PRINT_NORMAL_3_Columns_RightAlign(OSNOVICA_Temp.ToString("####,##0.00"), POV_NAK_Temp.ToString("####,##0.00"), PDV_Temp.ToString("####,##0.00"))
                        Else
                            ' The VAT amount is read from the row but not shown in this branch.
                            API_PRINT_NORMAL_3_Columns_RightAlign(OSNOVICA_Temp.ToString("####,##0.00"), POV_NAK_Temp.ToString("####,##0.00"), "-")
                        End If
                        ' Blank line between the day block and its payment lines.
                        API_PRINT_NORMAL_Enter()
                    End If
                    ' Printed for every row, indented five spaces so it sits under the day block
                    ' opened by the last StartIndex row.
                    API_PRINT_NORMAL_LeftAndRight_Smart("     " & PLACANJE_NAME_Temp, PLACANJE_TOTAL_Temp.ToString("####,##0.00"))
                Next
            End If
            'When end of PRINT




            API_PRINT_NORMAL_Enter() 'for just some space After Data 

            ' The totals section is printed even when the per-day table is empty.
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_CAP_UKUPNE_VRIJEDNOSTI)
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            ' The grand totals below come from the totals object, not from summing the printed
            ' rows.
            API_PRINT_NORMAL_Line_Full()

            '//------
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_POVRATNA_NAKNADA, InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_POVRATNA_NAKNADA.ToString("####,##0.00"))
            ' The base and fee totals are always printed; the VAT total only when in the VAT
            ' system.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OSNOVICA, InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_OSNOVICA.ToString("####,##0.00"))

            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_PDV, InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_PDV.ToString("####,##0.00"))
            End If

            ' Bold so the grand total stands out from the component lines.
            API_PRINT_BOLD_1_LeftAndRight_Smart(str_PRINT_UKUPNO, InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.tot_TOTAL.ToString("####,##0.00"))
            API_PRINT_NORMAL_Enter()

            'Print tableTotal_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable
            If InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then

                ' This caption and its table are skipped entirely when the detail table has no
                ' rows.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_PROMET_PO_VRSTAMA_PLACANJA)
                API_PRINT_NORMAL_Enter()

                ' Declared inside the If block, so the system-payment block below can declare its
                ' own iROW.
                Dim iROW As Integer
                Dim izlaznoJezgroTotal As Double
                Dim izlaznoJezgroName As String
                For iROW = 0 To InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count - 1
                    izlaznoJezgroTotal = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(iROW).Item("TOTAL"))
                    izlaznoJezgroName = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(iROW).Item("np_name"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(izlaznoJezgroName, izlaznoJezgroTotal.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Enter()
            End If

            ' Unlike the detail caption, this caption is printed even when the system-payment
            ' table is empty.
            API_PRINT_NORMAL_Centered(str_PRINT_UKUPNO_PO_SYS_PLACANJIMA)
            API_PRINT_NORMAL_Enter()

            'Print Table ukupnePromet_PlacanjeSYS_Table
            If InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then


                ' The column read here is sypl_name_long, while the detail table above uses
                ' np_name.
                Dim iROW As Integer
                Dim izlaznoJEZGRO_sypl_total As Double
                Dim IZLAZNO_JEZGRO_sypl_name_long As String
                For iROW = 0 To InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count - 1
                    izlaznoJEZGRO_sypl_total = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(iROW).Item("TOTAL"))
                    IZLAZNO_JEZGRO_sypl_name_long = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(iROW).Item("sypl_name_long"))
                    API_PRINT_NORMAL_LeftAndRight_Smart(IZLAZNO_JEZGRO_sypl_name_long, izlaznoJEZGRO_sypl_total.ToString("####,##0.00"))
                Next
                API_PRINT_NORMAL_Enter()
            End If



            'Rekapitulacija poreza kao metizi
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                ' The recap needs both the VAT system setting and at least one row; otherwise
                ' nothing, not even the caption, is printed.
                If InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable.Rows.Count <> 0 Then
                    API_PRINT_NORMAL_Centered(str_PRINT_GR_HEAD_REKAPITULACIJA_POREZA)
                    API_PRINT_NORMAL_Line_Full()
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_NAZIV_POREZA, str_PRINT_GR_HEAD_OSNOVICA)
                    ' Each tax takes two lines: name with base, then VAT with total, matching
                    ' these two header lines.
                    API_PRINT_NORMAL_LeftAndRight_RightAlign(str_PRINT_GR_HEAD_PDV, str_PRINT_GR_HEAD_UKUPNO)
                    API_PRINT_NORMAL_Line_Full()
                    ' Reuses ipom and the _Temp variables from the body loop, which is finished by
                    ' this point.
                    For ipom = 0 To InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable.Rows.Count - 1
                        PDV_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable.Rows(ipom).Item("PDV"))
                        OSNOVICA_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable.Rows(ipom).Item("OSNOVICA"))
                        TOTAL_Temp = mod_convert_data_DB_To_APP_Get_DOUBLE(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable.Rows(ipom).Item("TOTAL"))
                        GPDV_NAME_Temp = mod_convert_data_DB_To_APP_Get_TEXT(InObj.Tot_DnevniPromet_Fin_VRSTE_PLACANJA_Obj.RekapitulacijaPoreza_DTable.Rows(ipom).Item("gpdv_name"))
                        API_PRINT_NORMAL_LeftAndRight_Smart(GPDV_NAME_Temp, OSNOVICA_Temp.ToString("####,##0.00"))
                        API_PRINT_NORMAL_LeftAndRight_RightAlign(PDV_Temp.ToString("####,##0.00"), TOTAL_Temp.ToString("####,##0.00"))
                    Next
                    API_PRINT_NORMAL_Line_Full()
                End If
            End If

            'print PLAVO info if is in config 
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                ' The footer line appears only when enabled in the layout config.
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If


            ' The paper feed is issued before the cutter call.
            API_PRINT_NORMAL_Enter_Feed()

            '/END of Print
            API_PRINT_REZAC()
            ' Closed only after the cutter call, so the wait form covers the whole print.
            StartOption_PRINT_INTERFACE_CLOSE() ' close wait form 

        Catch ex As Exception
            ' Logs a fixed numeric tag plus the full exception text. Whatever lines were already
            ' sent stay printed, and the cutter is not called on this path.
            Call mod_log_ErrorFileWrite("474234416" & vbCrLf & ex.ToString)
            ' Closes the form opened at the start so the UI is not left waiting after a failure.
            StartOption_PRINT_INTERFACE_CLOSE() ' close wait form 
        End Try

    End Sub

End Class
