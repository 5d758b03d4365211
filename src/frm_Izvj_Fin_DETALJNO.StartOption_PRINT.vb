' Drives the output step of the detailed financial report form: the user picks an output kind in a
' selection dialog, and the choice is routed to the matching print, PDF or e-mail routine for
' whichever report kind enum_FinRepData currently holds. Every routine reads the same per-kind
' report object (varCurrentObj_Fin_Po_...) that the form has already filled, so those objects must
' be populated before StartOption_PRINT runs. The POS and A4 routines hand that object to a print
' form. The PDF and e-mail routines first build a file name from the fiscal configuration, the
' report title and the report's date or date range. Each routine catches its own exceptions,
' writes them to the error log under its own numeric code, and in some routines also shows them to
' the user.
Imports BluePOSM.mod_CONSTANTS

Partial Public Class frm_Izvj_Fin_DETALJNO
    Inherits System.Windows.Forms.Form

    'PRINT

    'EXPORTED DATA OBJECTS
    '_______________________________________________________________________________________'

    Public Sub StartOption_PRINT()

        ' The outer handler covers only the chart-type sync, the selection dialog and the
        ' dispatch. The called routines catch their own exceptions, so their failures never reach
        ' this handler.
        Try

            ' Copies the form's current chart display type onto the report object about to be
            ' output. KATEGORIJA_POREZI has no branch here, so that kind is output with whatever
            ' chart type its object already holds. An enum value not listed here changes nothing.
            Select Case enum_FinRepData
                Case Enum_FinReport_Data.DJELATNICI
                    varCurrentObj_Fin_Po_Djelatnicima.enumGraftype = enum_ChartTypeDisplay
                Case Enum_FinReport_Data.GRUPE_ARTIKALA
                    varCurrentObj_Fin_Po_Grupama_Artikala.enumGraftype = enum_ChartTypeDisplay
                Case Enum_FinReport_Data.VRSTE_PLACANJA
                    varCurrentObj_Fin_Po_Vrstama_Placanja.enumGraftype = enum_ChartTypeDisplay
                Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                    varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.enumGraftype = enum_ChartTypeDisplay
                Case Enum_FinReport_Data.KASE
                    varCurrentObj_Fin_Po_Kasama.enumGraftype = enum_ChartTypeDisplay
            End Select

            ' Shared output-choice dialog. Its Excel button is disabled before showing, so the
            ' user can only pick among the remaining outputs.
            Dim varFrmSelect As New frm_Pub_PRINT_SELECT
            varFrmSelect.btn_print_excel.Enabled = False
            ' ShowDialog blocks until the dialog closes. v_Selected_Index is read afterwards, so
            ' the choice is fixed before any output starts.
            varFrmSelect.ShowDialog()

            ' Repaints this form and pumps pending window messages after the dialog closes.
            ' Without this, the area the dialog covered could stay unpainted while the slower
            ' print, PDF or e-mail work runs on the same UI thread.
            Me.Refresh()
            Windows.Forms.Application.DoEvents()

            ' Index mapping as handled here: 1 prints on the POS printer, 2 prints A4, 3 creates a
            ' PDF and 5 sends e-mail. Any other value, including 4, matches no case and the method
            ' just disposes the dialog.
            Select Case varFrmSelect.v_Selected_Index
                ' POS receipt-printer output for the current report kind.
                Case 1
                    Select Case enum_FinRepData
                        Case Enum_FinReport_Data.DJELATNICI
                            StartOption_FIN_DJELATNICI_PRINT_POS()
                        Case Enum_FinReport_Data.GRUPE_ARTIKALA
                            StartOption_FIN_GRUPE_ARTIKALA_PRINT_POS()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA
                            StartOption_FIN_VRSTA_PLACANJA_PRINT_POS()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                            StartOption_FIN_VRSTA_PLACANJA_POREZI_PRINT_POS()
                        Case Enum_FinReport_Data.KASE
                            StartOption_FIN_KASE_PRINT_POS()
                        Case Enum_FinReport_Data.KATEGORIJA_POREZI
                            StartOption_FIN_KATEGORIJE_ARTIKALA_PRINT_POS()
                    End Select
                ' A4 page output. The per-kind routines called below pass the same report object
                ' and print index that the POS branch uses.
                Case 2
                    Select Case enum_FinRepData
                        Case Enum_FinReport_Data.DJELATNICI
                            StartOption_FIN_DJELATNICI_PRINT_A4()
                        Case Enum_FinReport_Data.GRUPE_ARTIKALA
                            StartOption_FIN_GRUPE_ARTIKALA_PRINT_A4()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA
                            StartOption_FIN_VRSTA_PLACANJA_PRINT_A4()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                            StartOption_FIN_VRSTA_PLACANJA_POREZI_PRINT_A4()
                        Case Enum_FinReport_Data.KASE
                            StartOption_FIN_KASE_PRINT_A4()
                        Case Enum_FinReport_Data.KATEGORIJA_POREZI
                            StartOption_FIN_KATEGORIJE_ARTIKALA_PRINT_A4()
                    End Select
                ' PDF creation. Each called routine builds its own file name before writing.
                Case 3
                    Select Case enum_FinRepData
                        Case Enum_FinReport_Data.DJELATNICI
                            StartOption_FIN_DJELATNICI_CREATE_PDF()
                        Case Enum_FinReport_Data.GRUPE_ARTIKALA
                            StartOption_FIN_GRUPE_ARTIKALA_CREATE_PDF()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA
                            StartOption_FIN_VRSTA_PLACANJA_CREATE_PDF()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                            StartOption_FIN_VRSTA_PLACANJA_POREZI_CREATE_PDF()
                        Case Enum_FinReport_Data.KASE
                            StartOption_FIN_KASE_CREATE_PDF()
                        Case Enum_FinReport_Data.KATEGORIJA_POREZI
                            StartOption_FIN_KATEGORIJE_ARTIKALA_CREATE_PDF()
                    End Select
                ' E-mail output. The called routines build the same file names as the PDF branch
                ' does.
                Case 5
                    Select Case enum_FinRepData
                        Case Enum_FinReport_Data.DJELATNICI
                            StartOption_FIN_DJELATNICI_EMAIL_SEND()
                        Case Enum_FinReport_Data.GRUPE_ARTIKALA
                            StartOption_FIN_GRUPE_ARTIKALA_EMAIL_SEND()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA
                            StartOption_FIN_VRSTA_PLACANJA_EMAIL_SEND()
                        Case Enum_FinReport_Data.VRSTE_PLACANJA_POREZI
                            StartOption_FIN_VRSTA_PLACANJA_POREZI_EMAIL_SEND()
                        Case Enum_FinReport_Data.KASE
                            StartOption_FIN_KASE_EMAIL_SEND()
                        Case Enum_FinReport_Data.KATEGORIJA_POREZI
                            StartOption_FIN_KATEGORIJE_ARTIKALA_EMAIL_SEND()
                    End Select
            End Select
            ' The dialog is disposed only after its v_Selected_Index has been read and the chosen
            ' output has finished.
            varFrmSelect.Dispose()

        Catch ex As Exception
            ' Shows ex.ToString, which includes the exception type and stack trace. The PDF and
            ' e-mail routines below show only ex.Message instead.
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            ' Every handler in this class logs under its own numeric code, followed by the full
            ' exception text, so a log entry points back to one method.
            mod_log_ErrorFileWrite("4509800900" & vbNewLine & ex.ToString)
        End Try

    End Sub


#Region "GRUPE_ARTIKALA"
    '###########################################################################################################################################################################

    Public Sub StartOption_FIN_GRUPE_ARTIKALA_PRINT_POS()
        ' POS failures are only logged. Unlike the PDF and e-mail routines, the user sees no
        ' message box here.
        Try
            ' The POS print form takes the configured POS printer and the report's tot_TOTAL at
            ' construction time, before it receives the report object itself.
            Dim varFrm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Grupama_Artikala.tot_TOTAL)
            ' The report object and its print index must be set before ShowDialog, because
            ' ShowDialog blocks and the form prints from what it already holds.
            varFrm.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Grupama_Artikala, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA)
            varFrm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800901" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_GRUPE_ARTIKALA_PRINT_A4()
        Try
            ' The A4 form gets its data through StartPrint rather than through its constructor.
            ' The order StartPrint then ShowDialog matters for the same reason as in the POS
            ' routine.
            Dim varFRM As New frm_Pub_PRINT_A4
            varFRM.StartPrint(varCurrentObj_Fin_Po_Grupama_Artikala, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA)
            varFRM.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800902" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_GRUPE_ARTIKALA_CREATE_PDF()
        Try
            ' File name prefix: the trimmed business-premises and device values joined by an
            ' underscore, followed by a space. For example, "PP1 " and "2" give "PP1_2 ", because
            ' trimming drops the trailing blank.
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            ' A daily report appends the title and one date formatted as dd.MM.yyyy, that is,
            ' two-digit day, two-digit month and four-digit year separated by dots.
            If varCurrentObj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_GRUPE_ARTIKALA & " " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                ' A period report appends the title, then start and end dates joined by "-". If
                ' enum_PeriodType is neither DNEVNO nor PERIOD, the name stays as the bare prefix
                ' with its trailing space.
                v_FileName = v_FileName & str_Report_Title_FIN_GRUPE_ARTIKALA & " " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The PDF module receives the print index, the built name and the report object. The
            ' index tells it which layout to apply to the object.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA, v_FileName, varCurrentObj_Fin_Po_Grupama_Artikala)
        Catch ex As Exception
            ' A PDF failure is shown to the user with only the short exception message and is then
            ' logged in full.
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800903" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the identical file name as the PDF routine, so a mailed report and a saved PDF of the
    ''' same report carry the same name.
    ''' </summary>
    Public Sub StartOption_FIN_GRUPE_ARTIKALA_EMAIL_SEND()
        Try
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_GRUPE_ARTIKALA & " " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Grupama_Artikala.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_GRUPE_ARTIKALA & " " & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Grupama_Artikala.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The e-mail module takes the same three arguments as the PDF module. Its failures are
            ' shown and logged the same way.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_GRUPAMA_ARTIKALA, v_FileName, varCurrentObj_Fin_Po_Grupama_Artikala)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800904" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'GRUPE_ARTIKALA
    '##############################################################################################################################################################################################

#End Region

#Region "KASE"
    '###########################################################################################################################################################################

    Public Sub StartOption_FIN_KASE_PRINT_POS()
        Try
            ' Same POS flow as for article groups, but with the per-register report object and its
            ' own tot_TOTAL.
            Dim varFrm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Kasama.tot_TOTAL)
            varFrm.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Kasama, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA)
            varFrm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800905" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Per-register A4 print. Any exception is logged only and is not shown to the user.
    ''' </summary>
    Public Sub StartOption_FIN_KASE_PRINT_A4()
        Try
            Dim varFRM As New frm_Pub_PRINT_A4
            varFRM.StartPrint(varCurrentObj_Fin_Po_Kasama, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA)
            varFRM.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800906" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_KASE_CREATE_PDF()
        Try
            ' Same prefix rule as the other PDF routines. Only the title constant and the report
            ' object differ.
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            ' The date part comes from the per-register object's own period settings, which may
            ' differ from the other report objects.
            If varCurrentObj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_KASE & " " & varCurrentObj_Fin_Po_Kasama.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_KASE & " " & varCurrentObj_Fin_Po_Kasama.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Kasama.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' Uses PRINT_IZVJ_FIN_PO_KASAMA, so the PDF module lays out the per-register data.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA, v_FileName, varCurrentObj_Fin_Po_Kasama)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800907" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Per-register e-mail. It repeats the PDF file-name logic so both outputs agree.
    ''' </summary>
    Public Sub StartOption_FIN_KASE_EMAIL_SEND()
        Try
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_KASE & " " & varCurrentObj_Fin_Po_Kasama.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Kasama.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_KASE & " " & varCurrentObj_Fin_Po_Kasama.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Kasama.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' Same index and object as the PDF path, sent through the e-mail module instead.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_KASAMA, v_FileName, varCurrentObj_Fin_Po_Kasama)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800908" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'KASE
    '##############################################################################################################################################################################################

#End Region

#Region "DJELATNICI"
    '###########################################################################################################################################################################

    Public Sub StartOption_FIN_DJELATNICI_PRINT_POS()
        ' Per-employee POS print. The total passed to the constructor comes from the per-employee
        ' object.
        Try
            Dim varFrm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Djelatnicima.tot_TOTAL)
            varFrm.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Djelatnicima, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA)
            varFrm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800917" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Per-employee A4 print. Errors are logged under this method's own code only.
    ''' </summary>
    Public Sub StartOption_FIN_DJELATNICI_PRINT_A4()
        Try
            Dim varFRM As New frm_Pub_PRINT_A4
            varFRM.StartPrint(varCurrentObj_Fin_Po_Djelatnicima, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA)
            varFRM.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800918" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_DJELATNICI_CREATE_PDF()
        Try
            ' Prefix built from the fiscal configuration exactly as in the other report kinds.
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_DJELATNICI & " " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_DJELATNICI & " " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The built name and PRINT_IZVJ_FIN_PO_DJELATNICIMA go to the PDF module together with
            ' the per-employee object.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA, v_FileName, varCurrentObj_Fin_Po_Djelatnicima)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800919" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Per-employee e-mail. It names the file the same way the matching PDF routine does.
    ''' </summary>
    Public Sub StartOption_FIN_DJELATNICI_EMAIL_SEND()
        Try
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_DJELATNICI & " " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Djelatnicima.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_DJELATNICI & " " & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Djelatnicima.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' Sends the per-employee report. A failure is shown with ex.Message, then logged.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_DJELATNICIMA, v_FileName, varCurrentObj_Fin_Po_Djelatnicima)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800920" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'DJELATNICI
    '##############################################################################################################################################################################################

#End Region

#Region "VRSTE_PLACANJA"
    '###########################################################################################################################################################################

    Public Sub StartOption_FIN_VRSTA_PLACANJA_PRINT_POS()
        ' Per-payment-type POS print, driven by that object's tot_TOTAL and its print index.
        Try
            Dim varFrm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Vrstama_Placanja.tot_TOTAL)
            varFrm.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Vrstama_Placanja, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA)
            varFrm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800921" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Per-payment-type A4 print. Any exception is logged only.
    ''' </summary>
    Public Sub StartOption_FIN_VRSTA_PLACANJA_PRINT_A4()
        Try
            Dim varFRM As New frm_Pub_PRINT_A4
            varFRM.StartPrint(varCurrentObj_Fin_Po_Vrstama_Placanja, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA)
            varFRM.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4509800922" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_FIN_VRSTA_PLACANJA_CREATE_PDF()
        Try
            ' The prefix and the daily or period suffix follow the same rules as above, using the
            ' payment-type title constant.
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_VRSTE_PLACANJA & " " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_VRSTE_PLACANJA & " " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' The PDF module receives the payment-type index and object.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA, v_FileName, varCurrentObj_Fin_Po_Vrstama_Placanja)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800923" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Payment-type e-mail. The file name matches the PDF routine for the same report.
    ''' </summary>
    Public Sub StartOption_FIN_VRSTA_PLACANJA_EMAIL_SEND()
        Try
            Dim v_FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " "

            If varCurrentObj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.DNEVNO Then
                v_FileName = v_FileName & str_Report_Title_FIN_VRSTE_PLACANJA & " " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay.ToString("dd.MM.yyyy")
            ElseIf varCurrentObj_Fin_Po_Vrstama_Placanja.enum_PeriodType = Enum_Period_Type.PERIOD Then
                v_FileName = v_FileName & str_Report_Title_FIN_VRSTE_PLACANJA & " " & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay_Start.ToString("dd.MM.yyyy") & "-" & varCurrentObj_Fin_Po_Vrstama_Placanja.SelectedDay_End.ToString("dd.MM.yyyy")
            End If

            ' Same arguments as the PDF call, routed to the e-mail module.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA, v_FileName, varCurrentObj_Fin_Po_Vrstama_Placanja)
        Catch ex As Exception
            Dim varFRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            varFRM.ShowDialog()
            mod_log_ErrorFileWrite("4509800924" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'VRSTE_PLACANJA
    '##############################################################################################################################################################################################

#End Region

#Region "VRSTE_PLACANJA_POREZI"
    '###########################################################################################################################################################################

    Public Sub StartOption_FIN_VRSTA_PLACANJA_POREZI_PRINT_POS()
        Try
            ' POS print of the payment-type report with taxes. It takes its total from the tax
            ' variant's object, not from the plain payment-type object.
            Dim varFrm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi.tot_TOTAL)
            varFrm.SetPrintObjectAndIndex(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI)
            varFrm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9678454521" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A4 print of the payment-type report with taxes, passing the tax variant's print index so the
    ''' A4 form uses that layout.
    ''' </summary>
    Public Sub StartOption_FIN_VRSTA_PLACANJA_POREZI_PRINT_A4()
        Try
            Dim varFRM As New frm_Pub_PRINT_A4
            varFRM.StartPrint(varCurrentObj_Fin_Po_Vrstama_Placanja_Porezi, Enum_PrintIndex.PRINT_IZVJ_FIN_PO_VRSTAMA_PLACANJA_POREZI)
            varFRM.ShowDialog()
        Catch ex As Exception
            ' Logs under this routine's own code, which follows a different pattern from the other
            ' codes in this class but is still unique among them.
            mod_log_ErrorFileWrite("476556922" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'VRSTE_PLACANJA_POREZI
    '##############################################################################################################################################################################################

#End Region

End Class
