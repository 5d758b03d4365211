' Drives a POS receipt printer for three jobs: a test printout, a cash drawer pulse and the shared
' receipt header. It also prepares the chosen output channel. The constructor stores the printer
' settings and, depending on the interface, builds the parallel-port object or opens an
' append-mode file stream. StartOption_PRINT_INTERFACE_OPEN then opens the serial or parallel port
' before each job, and MAIN_PRINT_TEST and MAIN_PRINT__LADICA wrap their output between that call
' and StartOption_PRINT_INTERFACE_CLOSE, closing on the error path too. MAIN_Print_HEADER only
' writes and relies on the caller having opened the channel, and every method here logs exceptions
' with a numeric tag and returns without rethrowing.
Imports System.IO
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class cls_print_PRINTER_POS


#Region "MAIN PRINT FUNCTIONS"


    ''' <summary>
    ''' Builds the whole test page in one pass: the header block, the printer's configuration as
    ''' read from In_Obj, then one sample per layout helper so each style can be judged on paper.
    ''' The port is opened first and closed either at the end or in Catch, so a failure partway
    ''' through still reaches the close call.
    ''' </summary>
    Public Sub MAIN_PRINT_TEST(ByVal In_Obj As cls_settings_printer_pos_racun)
        Try

            'port open for all options
            StartOption_PRINT_INTERFACE_OPEN()
            ' Reset is placed before any content, so whatever it does applies to an empty page
            ' rather than to output already written by this job.
            API_PRINT_RESET()
            '###################################################################################################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_IMAGE_LOGO = True Then
                ' The logo is printed only when enabled and ahead of the header, so it tops the
                ' page; its printed size comes from the configured logo width and height, not from
                ' the bitmap itself.
                API_PRINT_IMAGE(varConfig_COMP_LOGO_BMP, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_LOGO_HEIGHT)
            End If
            ' MAIN_Print_HEADER catches and logs its own errors, so a failure there still lets the
            ' rest of the test page print.
            MAIN_Print_HEADER()
            If varConfig_PRINT_OPTIONS.Config_SHOW_VRIJEME_ISPISA = True Then
                ' Print time is taken from the local clock as day.month.year followed by 24-hour
                ' hours:minutes, joined to its caption with one space.
                API_PRINT_NORMAL_Centered(str_PRINT_VRIJEME_ISPISA & " " & Now.ToString("dd.MM.yyyy HH:mm"))
            End If
            '###################################################################################################################
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Centered(str_PRINT_Caption_BLUE_POS_PRINT_TEST)
            API_PRINT_NORMAL_Enter()
            '###################################################################################################################
            If p_print_info.CurrentPRINTER_INTERFACE <> Enum_PrintInterface.DRIVER Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_Centered(str_PRINT_Cap_PRINTER)
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_Enter()

                API_PRINT_NORMAL(str_PRINT_NAZIV_PRINTERA & "  " & In_Obj.CurrentPRINTER_NAME)
                ' Only COM lists a port speed; FILE lists just the interface label, and DRIVER
                ' cannot reach this Select because the outer If excludes it.
                Select Case In_Obj.CurrentPRINTER_INTERFACE
                    Case Enum_PrintInterface.COM
                        API_PRINT_NORMAL(str_PRINT_SUCELJE_PRINTERA & "  " & str_PRINT_COM)
                        API_PRINT_NORMAL(str_PRINT_BROJ_PORTA & "  " & In_Obj.CurrentPRINTER_PORT)
                        API_PRINT_NORMAL(str_PRINT_BRZINA_PORTA & "  " & In_Obj.CurrentPRINTER_PORT_SPEED)
                    Case Enum_PrintInterface.LPT
                        API_PRINT_NORMAL(str_PRINT_SUCELJE_PRINTERA & "  " & str_PRINT_LPT)
                        API_PRINT_NORMAL_Enter()
                        API_PRINT_NORMAL(str_PRINT_BROJ_PORTA & "  " & In_Obj.CurrentPRINTER_PORT)
                    Case Enum_PrintInterface.FILE
                        API_PRINT_NORMAL(str_PRINT_SUCELJE_PRINTERA & "  " & str_PRINT_DATOTEKA)
                End Select
                ' A code page of -1 is treated as not set: the label is printed with nothing after
                ' it instead of the number.
                If In_Obj.CurrentPRINTER_KODNA_STRANICA <> -1 Then
                    API_PRINT_NORMAL(str_PRINT_KODNA_STRANICA & "  " & In_Obj.CurrentPRINTER_KODNA_STRANICA)
                Else
                    API_PRINT_NORMAL(str_PRINT_KODNA_STRANICA & "  ")
                End If
                ' The print delay is shown in milliseconds, exactly as stored in the settings.
                API_PRINT_NORMAL(str_PRINT_KASNJENJE_ISPISA & "  " & In_Obj.CurrentPRINTER_PrintDelay_ms)
                API_PRINT_NORMAL_Enter()
                '#########################################################
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_Centered(str_PRINT_Cap_BROJ_ZNAKOVA)
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_Enter()

                ' Character-count section: for each font, the total per line and the values
                ' configured for two-column layouts; only the normal font also reports
                ' three-column values.
                API_PRINT_NORMAL(str_PRINT_FONT_NORMAL)
                API_PRINT_NORMAL(str_PRINT_UKUPNO & "  " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_TOTALNUMBER)
                API_PRINT_NORMAL(str_PRINT_2_KOLONE & "  " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_LEFT_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_RIGHT_STRING)
                API_PRINT_NORMAL(str_PRINT_3_KOLONE & "  " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL1_STRING & ", " & _
                                 In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL2_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_NORMAL_COL3_STRING)
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL(str_PRINT_FONT_BOLD_1)
                API_PRINT_NORMAL(str_PRINT_UKUPNO & "  " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_TOTALNUMBER)
                API_PRINT_NORMAL(str_PRINT_2_KOLONE & "  " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_LEFT_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_1_RIGHT_STRING)
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL(str_PRINT_FONT_BOLD_2)
                API_PRINT_NORMAL(str_PRINT_UKUPNO & "  " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_TOTALNUMBER)
                API_PRINT_NORMAL(str_PRINT_2_KOLONE & "  " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_LEFT_STRING & ", " & In_Obj.PrintSettingsObj.var_ChNr_BOLD_2_RIGHT_STRING)
                API_PRINT_NORMAL_Enter()
                '#########################################################
                API_PRINT_NORMAL(str_PRINT_Cap_KONTROLNI_TEXT)
                ' The configured control sources for the three text styles, the drawer and the
                ' cutter are printed one per line, so the stored settings can be compared with
                ' what the printer does.
                API_PRINT_NORMAL(str_PRINT_TEXT & "  " & In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextNormal)
                API_PRINT_NORMAL(str_PRINT_TEXT_BOLD_1 & "  " & In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextBold_1)
                API_PRINT_NORMAL(str_PRINT_TEXT_BOLD_2 & "  " & In_Obj.PrintSettingsObj.CONTROL_SOURCE_TextBold_2)
                API_PRINT_NORMAL(str_PRINT_OTVARANJE_LADICE & "  " & In_Obj.PrintSettingsObj.CONTROL_SOURCE_Ladica)
                API_PRINT_NORMAL(str_PRINT_REZAC_PAPIRA & "  " & In_Obj.PrintSettingsObj.CONTROL_SOURCE_Rezac)
            Else
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_Centered(str_PRINT_Cap_PRINTER)
                API_PRINT_NORMAL_Line_Full()
                API_PRINT_NORMAL_Enter()

                ' For the DRIVER interface only the printer name from WinCurrentPRINTER_Name and
                ' the interface label are shown; none of the port, code page, delay or
                ' character-count values are printed.
                API_PRINT_NORMAL(str_PRINT_NAZIV_PRINTERA & "  " & In_Obj.WinCurrentPRINTER_Name)
                API_PRINT_NORMAL(str_PRINT_SUCELJE_PRINTERA & "  " & str_PRINT_DRIVER)
            End If



            '################################################################################################################3
            Dim text As String = "Testni ispis Blue POS sustava za fiskalne blagajne. Profesionalni Touch screen sustavi za sve vrste ugostiteljskih i maloprodajnih objekata."
            ' One QR image is built from a fixed string and reused by every image sample below, so
            ' its size on paper changes only through the width and height passed to each call.
            Dim alba_pic1 As Image = mod_qrcode_Get_IMAGE_FOR_PRINT_POS("Blue POS test qr code")
            '#########################################################
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Centered(str_PRINT_Cap_TEST_ISPISA)
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Enter()

            ' Each layout helper is called once with a label naming its style, so a wrong
            ' alignment or cut-off text on paper points straight to the helper responsible.
            API_PRINT_NORMAL("NORMAL TEXT")
            API_PRINT_NORMAL_Centered("NORMAL CENTERED")
            API_PRINT_NORMAL_LeftAndRight("NORMAL LEFT", "NORMAL RIGHT")
            ' The Smart variants get a left text longer than the short labels above, so their
            ' handling of long left text shows up on the page.
            API_PRINT_NORMAL_LeftAndRight_Smart("NORMAL LEFT SMART TEXT GOES HERE", "NORMAL RIGHT")
            API_PRINT_NORMAL_LeftAndRight_Smart_Multiline_Left("NORMAL LEFT SMART TEXT WITH MULTILINE GOES HERE", "NORMAL RIGHT")
            API_PRINT_NORMAL_RightAlign("NORMAL RIGHT")
            API_PRINT_NORMAL_LeftAndRight_RightAlign("NOR_RIGHT_L", "NOR_RIGHT_R")
            API_PRINT_NORMAL_3_Columns("C3_1", "C3_2", "C3_3")
            API_PRINT_NORMAL_3_Columns_RightAlign("CR3_1", "CR3_2", "CR3_3")
            API_PRINT_NORMAL_4_Columns("C4_1", "C4_2", "C4_3", "C4_4")
            API_PRINT_NORMAL_4_Columns_RightAlign("CR4_1", "CR4_2", "CR4_3", "CR4_4")
            API_PRINT_NORMAL_Enter()

            ' The long sample sentence is appended to each multiline call to force the text to
            ' wrap across several lines.
            API_PRINT_NORMAL_Multiline("MULTILINE. " & text)
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Multiline_Centered("MULTILINE CENTERED. " & text)
            API_PRINT_NORMAL_Enter()
            ' Both sides carry the full long text, testing wrapping on the left and the right at
            ' the same time.
            API_PRINT_NORMAL_LeftAndRight_Multiline_Both("MULTILINE LEFT. " & text, "MULTILINE RIGHT. " & text)
            API_PRINT_NORMAL_Enter()

            ' Position argument 1 is paired with the LEFT label and 2 with the RIGHT label; the
            ' image size comes from the configured QR code width and height.
            API_PRINT_IMAGE_AND_TEXT(alba_pic1, "TEXT AND IMAGE LEFT. " & text, 1, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_QRCODE_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_QRCODE_HEIGHT)
            API_PRINT_NORMAL_Enter()
            API_PRINT_IMAGE_AND_TEXT(alba_pic1, "TEXT AND IMAGE RIGHT. " & text, 2, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_QRCODE_WIDTH, varConfig_IZGLED_RACUNA.var_CONFIG_Printer_QRCODE_HEIGHT)
            API_PRINT_NORMAL_Enter()

            ' The bold styles get short labels for the single-line helpers and a longer one for
            ' the Smart multiline helpers, mirroring the normal set but without any column
            ' helpers.
            API_PRINT_BOLD_1("BOLD 1")
            API_PRINT_BOLD_1_Centered("BOLD 1 CENTER")
            API_PRINT_BOLD_1_LeftAndRight("BOLD 1 L", "BOLD 1 R")
            API_PRINT_BOLD_1_LeftAndRight_Smart("BOLD 1 L SMART TEXT", "BOLD 1 R")
            API_PRINT_BOLD_1_LeftAndRight_Smart_Multiline_Left("BOLD 1 L SMART AND MULTILINE", "BOLD 1 R")

            API_PRINT_BOLD_2("BOLD 2")
            API_PRINT_BOLD_2_Centered("BOLD 2 CENTER")
            API_PRINT_BOLD_2_LeftAndRight("BOLD 2 L", "BOLD 2 R")
            API_PRINT_BOLD_2_LeftAndRight_Smart("BOLD 2 L SMART TEXT", "BOLD 2 R")
            API_PRINT_BOLD_2_LeftAndRight_Smart_Multiline_Left("BOLD 2 L SMART AND MULTILINE", "BOLD 2 R")
            API_PRINT_NORMAL_Enter()

            ' Bold multiline samples use a shorter sentence than the normal ones, and each is
            ' followed by a blank line to keep them apart.
            API_PRINT_BOLD_1_Multiline("BOLD 1 MULTILINE. Bold text u više linija.")
            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_1_Multiline_Centered("BOLD 1 MULTILINE Centered. Bold text u više linija.")
            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_2_Multiline("BOLD 2 MULTILINE. Bold text u više linija.")
            API_PRINT_NORMAL_Enter()
            API_PRINT_BOLD_2_Multiline_Centered("BOLD 2 MULTILINE Centered. Bold text u više linija.")
            API_PRINT_NORMAL_Enter()


            ' Full-width and right-hand rules are separated by blank lines so each can be seen on
            ' its own.
            API_PRINT_NORMAL_Line_Full()
            API_PRINT_NORMAL_Enter()
            API_PRINT_NORMAL_Line_Right()
            API_PRINT_NORMAL_Enter()
            ' The same QR image printed at positions 1, 2 and 3 with sizes 60, 70 and 80 shows the
            ' position argument and the scaling in one strip.
            API_PRINT_IMAGE(alba_pic1, 1, 60, 60)
            API_PRINT_IMAGE(alba_pic1, 2, 70, 70)
            API_PRINT_IMAGE(alba_pic1, 3, 80, 80)
            '############################################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_SHOW_PLAVO_INFO = True Then
                API_PRINT_NORMAL_Enter()
                API_PRINT_NORMAL_Centered(str_PRINT_FOOTER_PLAVO)
            End If
            '###################################################################################################################3
            API_PRINT_NORMAL_Enter_Feed()
            ' The cutter command comes after the final feed and right before the port is closed,
            ' so nothing of this job is written after the cut.
            API_PRINT_REZAC()

            'port close for all options
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            ' After logging, the port is closed here as well, because the close call at the end of
            ' the Try is skipped once an exception is thrown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200036" & vbNewLine & ex.ToString)
            'port close for all options
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the port, sends only the drawer command and closes it again, with the same
    ''' close-on-error pattern as the test print.
    ''' </summary>
    Public Sub MAIN_PRINT__LADICA()
        Try
            'port open for all options
            StartOption_PRINT_INTERFACE_OPEN()
            'ladica
            API_PRINT_LADICA()
            'port close for all options
            StartOption_PRINT_INTERFACE_CLOSE()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200035" & vbNewLine & ex.ToString)
            'port close for all options
            StartOption_PRINT_INTERFACE_CLOSE()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the header in fixed order: object type, object name, object address, company name,
    ''' company address, OIB, optional owner, phone and fax, then two free header texts and a blank
    ''' line. Each line is skipped when its value is empty, and the centered flag picks the Centered
    ''' variant for every line. It opens no port, so the caller must open the interface first, as
    ''' MAIN_PRINT_TEST does.
    ''' </summary>
    Public Sub MAIN_Print_HEADER()
        Try
            ' Both addresses are composed as street, number, comma, postal code and place; for
            ' example fields A, 5, 100 and B give "A 5, 100 B".
            Dim str_Obj_adresa As String = varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_ObjectAddress_Broj & "," & _
                                            " " & varConfig_LICENCE_WORk.str_CONFIG_ObjectPlace_PostanskiBroj & " " & varConfig_LICENCE_WORk.str_CONFIG_ObjectPlace_Name
            Dim str_Com_adresa As String = varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Name & " " & varConfig_LICENCE_WORK.str_CONFIG_CompanyAddress_Broj & "," & _
                                           " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyPlace_PostanskiBroj & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyPlace_Name

            '########################################
            'TIP OBJEKTA
            '########################################
            If varConfig_LICENCE_WORk.str_CONFIG_ObjectType <> "" Then
                ' Only the object type and name switch to bold when the header bold option is set,
                ' type in BOLD_1 and name in BOLD_2; every later header line stays normal.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_BOLD = True Then
                        API_PRINT_BOLD_1_Multiline_Centered(varConfig_LICENCE_WORk.str_CONFIG_ObjectType)
                    Else
                        API_PRINT_NORMAL_Multiline_Centered(varConfig_LICENCE_WORk.str_CONFIG_ObjectType)
                    End If
                Else
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_BOLD = True Then
                        API_PRINT_BOLD_1_Multiline(varConfig_LICENCE_WORk.str_CONFIG_ObjectType)
                    Else
                        API_PRINT_NORMAL_Multiline(varConfig_LICENCE_WORk.str_CONFIG_ObjectType)
                    End If
                End If
            End If
            '########################################
            'naziv OBJEKTA
            '########################################
            If varConfig_LICENCE_WORk.str_CONFIG_ObjectName <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_BOLD = True Then
                        API_PRINT_BOLD_2_Multiline_Centered(varConfig_LICENCE_WORk.str_CONFIG_ObjectName)
                    Else
                        API_PRINT_NORMAL_Multiline_Centered(varConfig_LICENCE_WORk.str_CONFIG_ObjectName)
                    End If
                Else
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_BOLD = True Then
                        API_PRINT_BOLD_2_Multiline(varConfig_LICENCE_WORk.str_CONFIG_ObjectName)
                    Else
                        API_PRINT_NORMAL_Multiline(varConfig_LICENCE_WORk.str_CONFIG_ObjectName)
                    End If
                End If
            End If
            '########################################
            'adresa OBJEKTA
            '########################################
            If str_Obj_adresa <> str_Com_adresa Then
                ' The object address is printed only when its composed string differs from the
                ' company address, so an object at the company's own address shows it once, after
                ' the company name.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    API_PRINT_NORMAL_Multiline_Centered(str_Obj_adresa)
                Else
                    API_PRINT_NORMAL_Multiline(str_Obj_adresa)
                End If
            End If
            '########################################
            'naziv TVRTKE
            '########################################
            If varConfig_LICENCE_WORk.str_CONFIG_CompanyName <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    API_PRINT_NORMAL_Multiline_Centered(varConfig_LICENCE_WORk.str_CONFIG_CompanyName)
                Else
                    API_PRINT_NORMAL_Multiline(varConfig_LICENCE_WORk.str_CONFIG_CompanyName)
                End If
            End If
            '########################################
            'ADRESA TVRTKE
            '########################################
            If str_Com_adresa <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    API_PRINT_NORMAL_Multiline_Centered(str_Com_adresa)
                Else
                    API_PRINT_NORMAL_Multiline(str_Com_adresa)
                End If
            End If
            '########################################
            'OIB TVRTKE
            '########################################
            If varConfig_LICENCE_WORk.str_CONFIG_CompanyOIB <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    ' Label and value are joined with one space, the same as for owner, phone and
                    ' fax below.
                    API_PRINT_NORMAL_Multiline_Centered(str_PRINT_OIB & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyOIB)
                Else
                    API_PRINT_NORMAL_Multiline(str_PRINT_OIB & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyOIB)
                End If
            End If

            '########################################
            'VLASNIK TVRTKE
            '########################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_VLASNIK = True Then
                ' Owner, phone and fax each need both their own show option and a non-empty value
                ' before anything is printed.
                If varConfig_LICENCE_WORk.str_CONFIG_CompanyDirector <> "" Then
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                        API_PRINT_NORMAL_Multiline_Centered(str_PRINT_VLASNIK & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyDirector)
                    Else
                        API_PRINT_NORMAL_Multiline(str_PRINT_VLASNIK & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyDirector)
                    End If
                End If
            End If
            '########################################
            'TEL TVRTKE
            '########################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_TEL = True Then
                If varConfig_LICENCE_WORk.str_CONFIG_CompanyTel <> "" Then
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                        API_PRINT_NORMAL_Multiline_Centered(str_PRINT_TEL & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyTel)
                    Else
                        API_PRINT_NORMAL_Multiline(str_PRINT_TEL & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyTel)
                    End If
                End If
            End If
            '########################################
            'FAX TVRTKE
            '########################################
            If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_HEADER_SHOW_COMPANY_FAX = True Then
                If varConfig_LICENCE_WORk.str_CONFIG_CompanyFax <> "" Then
                    If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                        API_PRINT_NORMAL_Multiline_Centered(str_PRINT_FAX & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyFax)
                    Else
                        API_PRINT_NORMAL_Multiline(str_PRINT_FAX & " " & varConfig_LICENCE_WORk.str_CONFIG_CompanyFax)
                    End If
                End If
            End If
            '########################################
            '########################################
            If varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_1 <> "" Then
                ' The two free header texts from the print options close the header, each passed
                ' through the multiline helper so long text wraps.
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    API_PRINT_NORMAL_Multiline_Centered(varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_1)
                Else
                    API_PRINT_NORMAL_Multiline(varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_1)
                End If
            End If
            '########################################
            '########################################
            If varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_2 <> "" Then
                If varConfig_IZGLED_RACUNA.var_CONFIG_Printer_CENTERED_HEADER = True Then
                    API_PRINT_NORMAL_Multiline_Centered(varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_2)
                Else
                    API_PRINT_NORMAL_Multiline(varConfig_PRINT_OPTIONS.Config_TEXT_ZAGLAVLJE_2)
                End If
            End If

            ' A blank line separates the header from whatever the caller prints next.
            API_PRINT_NORMAL_Enter()


        Catch ex As Exception
            ' Errors are logged and swallowed, so a failure can leave the header partly printed
            ' while the caller carries on.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200037" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Resets the drawing state used by the layout helpers: zero margins, rectangle drawing off
    ''' with a red pen, Y cursor at 0, paper width 100, and fresh rectangles and string formats. It
    ''' then prepares the output channel from the given settings.
    ''' </summary>
    Public Sub New(ByVal inPrintInfo As cls_settings_printer_pos_racun)
        var_PageMargins = 0
        var_DrawRectangle = False
        var_Pen_Rectangle = Pens.Red
        Cur_Position_Y = 0
        v_Rect_PAPER_WIDTH = 100
        v_Rect_PAPER_LEFT = 0
        v_Rect_FullLine = New RectangleF
        v_Rect_Left = New RectangleF
        v_Rect_Right = New RectangleF
        v_Rect_Left_Smart = New RectangleF
        v_Rect_Right_Smart = New RectangleF
        v_Rect_Left_Big = New RectangleF
        v_Rect_Right_Small = New RectangleF
        v_Rect_3Col_1 = New RectangleF
        v_Rect_3Col_2 = New RectangleF
        v_Rect_3Col_3 = New RectangleF
        v_Rect_4Col_1 = New RectangleF
        v_Rect_4Col_2 = New RectangleF
        v_Rect_4Col_3 = New RectangleF
        v_Rect_4Col_4 = New RectangleF
        v_Rect_4_Right_Col_1 = New RectangleF
        v_Rect_4_Right_Col_2 = New RectangleF
        v_Rect_4_Right_Col_3 = New RectangleF
        v_Rect_4_Right_Col_4 = New RectangleF
        v_Rect_Image = New RectangleF
        v_Rect_ImgAndText_Image = New RectangleF
        v_Rect_ImgAndText_Text = New RectangleF
        strFormat_CENTERED = New StringFormat
        strFormat_LEFT = New StringFormat
        strFormat_RIGHT = New StringFormat
        Try
            ' p_print_info is stored first inside the Try, so it is set even when creating the
            ' channel below fails; that failure is only logged.
            p_print_info = inPrintInfo
            Select Case p_print_info.CurrentPRINTER_INTERFACE
                ' COM and DRIVER need nothing here; the serial port is created fresh in
                ' StartOption_PRINT_INTERFACE_OPEN for each job.
                Case Enum_PrintInterface.COM
                Case Enum_PrintInterface.LPT
                    ' The LPT object is built once, named LPT plus the port number (port 1 gives
                    ' LPT1), and then opened for each job by StartOption_PRINT_INTERFACE_OPEN.
                    p_paralel = New cls_print_LPT_API("LPT" & inPrintInfo.CurrentPRINTER_PORT.ToString)
                Case Enum_PrintInterface.FILE
                    ' The FILE output is opened once for the life of this object in append mode,
                    ' so every job adds to the end of the file in the application directory.
                    ' FileShare.ReadWrite lets other readers and writers open the file meanwhile.
                    p_Stream = New FileStream(app_directory & "\" & str_CONFIG_FILE_NAME_Print, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                    p_StreamWriter = New StreamWriter(p_Stream)
                Case Enum_PrintInterface.DRIVER
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the channel chosen in the constructor; FILE and DRIVER need no step here, so for them
    ''' this call does nothing.
    ''' </summary>
    Private Sub StartOption_PRINT_INTERFACE_OPEN()
        Try
            Select Case p_print_info.CurrentPRINTER_INTERFACE
                Case Enum_PrintInterface.COM
                    ' A new SerialPort is created on each call, so the port name, speed and other
                    ' settings are read again from p_print_info for every job.
                    p_serial = New SerialPort
                    ' Strings written through the serial port are encoded with code page 852.
                    p_serial.Encoding = System.Text.Encoding.GetEncoding(852)
                    ' Port number 3 gives the name COM3.
                    p_serial.PortName = "COM" & p_print_info.CurrentPRINTER_PORT.ToString
                    ' WriteBufferSize cannot be changed on an open SerialPort, so it is set here
                    ' before Open.
                    p_serial.WriteBufferSize = 10000
                    p_serial.BaudRate = p_print_info.CurrentPRINTER_PORT_SPEED
                    ' RTS is raised on the line for the whole time the port is open.
                    p_serial.RtsEnable = True
                    p_serial.Open()
                Case Enum_PrintInterface.LPT
                    p_paralel.Open()
                Case Enum_PrintInterface.FILE
                Case Enum_PrintInterface.DRIVER
            End Select
        Catch ex As Exception
            ' A failure to open is only logged, so the caller goes on writing to a channel that
            ' may not be open.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("474200002" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
