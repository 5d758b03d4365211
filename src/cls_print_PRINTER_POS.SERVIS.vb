' Prints three service slips on the POS printer: an activity log for a chosen period, a fiscal
' internal act listing business premises, payment devices and operators, and a licence sheet with
' fiscal settings and object, company, manufacturer and maintainer data. Every method runs the
' same frame: open the print interface, reset, optional logo, shared header, optional print time,
' a bold title, its own body, optional footer line, feed and cut, then close. The layout toggles
' come from the shared varConfig_IZGLED_RACUNA and varConfig_PRINT_OPTIONS settings. On any
' exception the error is written to the error log file and the interface is closed, so close runs
' on both the normal and the failing path.
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode


Partial Public Class cls_print_PRINTER_POS


    ''' <summary>
    ''' Prints one two-line entry per row of inObj.ResList_Dview: the user on the left with the time
    ''' on the right, then the action type. Rows print in view order, so whatever sort was already
    ''' applied to the view, described by SortBy_Description, decides the order on paper.
    ''' </summary>
    Public Sub MAIN_PRINT_SERVIS_ACTIVITY_LOG(ByVal inObj As cls_ser_POVIJEST_AKTIVNOSTI_List)
        Try
            Dim dt_time As DateTime
            Dim str_korisnik As String
            Dim str_action_type As String
            Dim str_action_opis As String

            Dim int_counter As Integer = 0

            ' The interface is opened before any API_PRINT call and is paired with the close at
            ' the end of the Try and in the Catch.
            StartOption_PRINT_INTERFACE_OPEN()

            '=== RESET 
            API_PRINT_RESET()

            '=== IMAGE: LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            '=== HEADER
            MAIN_Print_HEADER()


            '=== VRIJEME ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '=== TITLE
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POVIJEST_AKTIVNOSTI_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_POVIJEST_AKTIVNOSTI_2)

            '=== PERIOD
            API_PRINT_BOLD_1_Centered(str_PRINT_ZaPeriod)
            ' Both ends are printed to the day only, so a single-day period shows the same date on
            ' both sides of the dash.
            API_PRINT_BOLD_1_Centered(inObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & inObj.Selected_Day_End.ToString("dd.MM.yyyy"))

            '=== NAZIV SORT BY
            API_PRINT_NORMAL_Centered(inObj.SortBy_Description)

            '== BR UNOSA U LISTI
            API_PRINT_NORMAL_Centered(str_PRINT_BR_UNOSA_U_LISTI & " " & CStr(inObj.ResList_Dview.Count))

            '== START ACTIVITY
            If inObj.ResList_Dview.Count <> 0 Then
                ' The frame lines and column headers print only when there is at least one entry;
                ' an empty list leaves just the count of zero above.
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_DJELATNIK, str_PRINT_GR_HEAD_VRIJEME)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_ACTIVITY)
                API_PRINT_NORMAL_Line_Full()

                '=== PRINT: AKTIVNOSTI
                For int_counter = 0 To inObj.ResList_Dview.Count - 1

                    ' Each row must expose the columns ac_time, ac_korisnik, ac_action and
                    ' ac_description; a missing column throws, which jumps to the Catch and leaves
                    ' the slip without feed or cut.
                    dt_time = mod_convert_data_DB_To_APP_Get_DATE(inObj.ResList_Dview(int_counter)("ac_time"))
                    str_korisnik = mod_convert_data_DB_To_APP_Get_TEXT(inObj.ResList_Dview(int_counter)("ac_korisnik"))
                    str_action_type = mod_convert_data_DB_To_APP_Get_TEXT(inObj.ResList_Dview(int_counter)("ac_action"))
                    str_action_opis = mod_convert_data_DB_To_APP_Get_TEXT(inObj.ResList_Dview(int_counter)("ac_description"))

                    ' The time is printed to the minute, with two-digit day and month and a
                    ' 24-hour clock, the same pattern as the print-time line above.
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_korisnik, dt_time.ToString("dd.MM.yyyy HH:mm"))
                    API_PRINT_NORMAL(str_action_type)

                Next

                API_PRINT_NORMAL_Line_Full()
            End If
            '== END ACTIVITY

            '=== FOOTER: DORLAVIO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_DORLAVIO)
            End If

            '=== ENTER i FEED
            API_PRINT_NORMAL_Enter_Feed()

            '=== REZAC
            API_PRINT_REZAC()

            ' Feed and cut are reached only on success; if anything above throws, the Catch only
            ' logs and closes the interface, without feeding or cutting.
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' The full exception text, stack trace included, follows the numeric prefix on a new
            ' line.
            mod_log_ErrorFileWrite("474222177" & ControlChars.NewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the fiscal internal act: premises data from the first row of DTable_PoslovniProstori,
    ''' then a table of payment devices and a table of operators, each under a caption that prints
    ''' even when its table is empty.
    ''' </summary>
    Public Sub MAIN_PRINT_SERVIS_FISKALIZACIJA_INTERNI_AKT(ByVal inObj As cls_fis_INTERNI_AKT)
        Try
            Dim int_counter As Integer = 0

            Dim str_ozn_pos_prostora As String
            Dim str_ozn_nap_uredaja As String

            Dim str_Naziv_operatera As String
            Dim str_ozn_operatera As String
            Dim str_oib_operatera As String

            StartOption_PRINT_INTERFACE_OPEN()

            '=== RESET 
            API_PRINT_RESET()

            '=== IMAGE: LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            '=== HEADER
            MAIN_Print_HEADER()


            '=== VRIJEME ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '=== TITLE
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_INTERNI_AKT_1)
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_INTERNI_AKT_2)

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Centered(str_PRINT_Cap_POSLOVNI_PROSTOR)

            ' Only Rows(0) is read, so the premises table needs at least one row; with none, the
            ' indexing throws and the Catch ends the print after the title. Any further rows are
            ' ignored.
            Dim str_pp_ozn As String = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_PoslovniProstori.Rows(0)("ozn_posl_prostora"))
            Dim str_pp_adresa As String = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_PoslovniProstori.Rows(0)("adresa_posl_prostora"))
            Dim str_pp_radno_vrijeme As String = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_PoslovniProstori.Rows(0)("radno_vrijeme"))
            Dim str_pp_ozn_slijed As String = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_PoslovniProstori.Rows(0)("oznaka_slijednosti"))

            API_PRINT_NORMAL(str_PRINT_OZNAKA & " " & str_pp_ozn)
            API_PRINT_NORMAL(str_PRINT_ADRESA & " " & str_pp_adresa)
            API_PRINT_NORMAL(str_PRINT_RADNO_VRIJEME & " " & str_pp_radno_vrijeme)
            API_PRINT_NORMAL(str_PRINT_OZNAKA_SLIJEDNOSTI & " " & str_pp_ozn_slijed)

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_Cap_NAPLATNI_UREDAJI)

            ' Frame lines and column headers appear only when the table has rows; an empty table
            ' leaves the caption alone.
            If inObj.DTable_NaplatniUredaji.Rows.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_OZNAKA_PP, str_PRINT_GR_HEAD_OZNAKA_NAP_UREDAJA)
                API_PRINT_NORMAL_Line_Full()

                For int_counter = 0 To inObj.DTable_NaplatniUredaji.Rows.Count - 1

                    str_ozn_pos_prostora = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_NaplatniUredaji.Rows(int_counter)("ozn_posl_prostora"))
                    str_ozn_nap_uredaja = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_NaplatniUredaji.Rows(int_counter)("ozn_nap_uredaja"))

                    ' Each device line shows its premises label on the left, so every device
                    ' appears next to the premises it belongs to.
                    API_PRINT_NORMAL_LeftAndRight_Smart(str_ozn_pos_prostora, str_ozn_nap_uredaja)

                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_Cap_OPERATERI)
            If inObj.DTable_Operateri.Rows.Count <> 0 Then

                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_GR_HEAD_DJELATNIK, str_PRINT_GR_HEAD_OZNAKA)
                API_PRINT_NORMAL(str_PRINT_GR_HEAD_OIB)
                API_PRINT_NORMAL_Line_Full()

                ' Operators take two lines each, name with label and then the OIB on its own line,
                ' matching the two-line header above.
                For int_counter = 0 To inObj.DTable_Operateri.Rows.Count - 1

                    str_Naziv_operatera = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Operateri.Rows(int_counter)("ime_operatera"))
                    str_ozn_operatera = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Operateri.Rows(int_counter)("oznaka_operatera"))
                    str_oib_operatera = mod_convert_data_DB_To_APP_Get_TEXT(inObj.DTable_Operateri.Rows(int_counter)("oib_operatera"))

                    API_PRINT_NORMAL_LeftAndRight_Smart(str_Naziv_operatera, str_ozn_operatera)
                    API_PRINT_NORMAL(str_oib_operatera)

                Next
                API_PRINT_NORMAL_Line_Full()
            End If

            '=== FOOTER: DORLAVIO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_DORLAVIO)
            End If

            '=== ENTER i FEED
            API_PRINT_NORMAL_Enter_Feed()

            '=== REZAC
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            mod_log_ErrorFileWrite("474222177" & ControlChars.NewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the licence sheet: fiscal settings from the global varConfig_FISKALIZACIJA, object
    ''' and company data from inObj, then fixed manufacturer and maintainer blocks.
    ''' </summary>
    Public Sub MAIN_PRINT_SERVIS_LICENCA(ByVal inObj As cls_settings_licence)
        Try

            StartOption_PRINT_INTERFACE_OPEN()

            '=== RESET 
            API_PRINT_RESET()

            '=== IMAGE: LOGO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If

            '=== HEADER
            MAIN_Print_HEADER()

            '=== VRIJEME ISPISA
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If

            '=== TITLE
            API_PRINT_BOLD_2_Centered(str_PRINT_Caption_BLUE_POS_LICENCE)
            API_PRINT_NORMAL_Enter()

            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Centered("FISKALIZACIJA")
            API_PRINT_NORMAL_Line_Full()
            ' These fiscal values come from the global configuration, not from inObj, so they
            ' reflect the settings loaded in the running program.
            API_PRINT_NORMAL_LeftAndRight_Smart("Poslovni prostor:", varConfig_FISKALIZACIJA.v_PoslProstor)
            API_PRINT_NORMAL_LeftAndRight_Smart("Naplatni uređaj:", varConfig_FISKALIZACIJA.v_NapUredaj)


            ' The VAT flag is printed as DA or NE rather than as a Boolean value.
            If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                API_PRINT_NORMAL_LeftAndRight_Smart("U Sustavu PDV-a:", "DA")
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart("U Sustavu PDV-a:", "NE")
            End If

            API_PRINT_NORMAL_LeftAndRight_Smart("Slijednost računa:", varConfig_FISKALIZACIJA.v_Slijednost)

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Centered(str_PRINT_Cap_PODACI_O_OBJEKTU)
            API_PRINT_NORMAL_Line_Full()

            ' Every field below prints a dash when empty; in Visual Basic a Nothing string also
            ' compares equal to an empty string, so unset fields get the dash too.
            If inObj.str_CONFIG_ObjectType <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_VRSTA_OBJEKTA, inObj.str_CONFIG_ObjectType)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_VRSTA_OBJEKTA, "-")
            End If

            If inObj.str_CONFIG_ObjectName <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_OBJEKTA, inObj.str_CONFIG_ObjectName)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_OBJEKTA, "-")
            End If

            If inObj.str_CONFIG_ObjectAddress_Name <> "" Then
                ' Only the street name is tested; the number is appended after a space, so a
                ' missing number leaves a trailing space, and a number without a street name
                ' prints a dash.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ADRESA, inObj.str_CONFIG_ObjectAddress_Name & " " & inObj.str_CONFIG_ObjectAddress_Broj)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ADRESA, "-")
            End If

            If inObj.str_CONFIG_ObjectPlace_Name <> "" Then
                ' The postal code goes before the place name; the test is on the name alone, so a
                ' code without a name prints a dash.
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MJESTO, inObj.str_CONFIG_ObjectPlace_PostanskiBroj & " " & inObj.str_CONFIG_ObjectPlace_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MJESTO, "-")
            End If

            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Centered(str_PRINT_Cap_PODACI_O_TVRTCI)
            API_PRINT_NORMAL_Line_Full()

            If inObj.str_CONFIG_CompanyName <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_TVRTKE, inObj.str_CONFIG_CompanyName)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_TVRTKE, "-")
            End If

            If inObj.str_CONFIG_CompanyAddress_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ADRESA, inObj.str_CONFIG_CompanyAddress_Name & " " & inObj.str_CONFIG_CompanyAddress_Broj)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ADRESA, "-")
            End If

            If inObj.str_CONFIG_CompanyPlace_Name <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MJESTO, inObj.str_CONFIG_CompanyPlace_PostanskiBroj & " " & inObj.str_CONFIG_CompanyPlace_Name)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MJESTO, "-")
            End If

            If inObj.str_CONFIG_CompanyDirector <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_VLASNIK, inObj.str_CONFIG_CompanyDirector)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_VLASNIK, "-")
            End If

            If inObj.str_CONFIG_CompanyOIB <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OIB, inObj.str_CONFIG_CompanyOIB)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OIB, "-")
            End If

            If inObj.str_CONFIG_CompanyTel <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_TEL, inObj.str_CONFIG_CompanyTel)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_TEL, "-")
            End If

            If inObj.str_CONFIG_CompanyFax <> "" Then
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_FAX, inObj.str_CONFIG_CompanyFax)
            Else
                API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_FAX, "-")
            End If


            '=== PROIZVOĐAČ
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Centered("PODACI O PROIZVOĐAČU")
            API_PRINT_NORMAL_Line_Full()
            ' The manufacturer block is fixed text, not read from inObj or from configuration.
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_NAZIV_TVRTKE, "Primjer Softver d.o.o.")
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_ADRESA, "Ulica primjera 1")
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_MJESTO, "10000 GRAD")
            API_PRINT_NORMAL_LeftAndRight_Smart(str_PRINT_OIB, "00000000000")

            '=== ODRŽAVATELJ
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Centered("PODACI O ODRŽAVATELJU")
            API_PRINT_NORMAL_Line_Full()
            ' No maintainer fields are read from any setting; only this fixed note is printed
            ' through the multiline call.
            API_PRINT_NORMAL_Multiline("Podatke o održavatelju Blue POS blagajne potrebno je ispuniti podacima tvrtke koja održava specifičnu blagajnu.")
            API_PRINT_NORMAL_Enter()

            '=== FOOTER: DORLAVIO
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_DORLAVIO)
            End If

            '=== ENTER i FEED
            API_PRINT_NORMAL_Enter_Feed()

            '=== REZAC
            API_PRINT_REZAC()

            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            mod_log_ErrorFileWrite("474200033" & ControlChars.NewLine & ex.ToString)
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

End Class
