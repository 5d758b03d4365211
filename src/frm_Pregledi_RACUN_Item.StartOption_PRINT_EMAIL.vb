' Each public method here outputs the form's CurrentBill in one way: a POS receipt printer, an A4
' print dialog, a PDF file, an Excel file or an e-mail. Every method first checks
' varConfig_ALLOW_RACUN_PRINT and, when it is false, only shows a timed error message. The PDF,
' Excel and e-mail paths build the same name from configuration values, the report title and the
' bill number. Failures are caught per method: the two print paths only write the error file, PDF
' and Excel only show the message, and e-mail does both.
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Pregledi_RACUN_Item
    Inherits System.Windows.Forms.Form

#Region "Public Variables"

#End Region

#Region "FUNKCIJA PRINT POS"

    Public Sub StartOption_PRINT_POS()
        Try
            ' When this flag is false, nothing is logged or printed and only the timed message
            ' appears.
            If varConfig_ALLOW_RACUN_PRINT = True Then
                'activity log
                mod_activity_INSERT_ACTIVITY(str_ActLog_ISPIS_RACUNA_POS, str_PT_BROJ + " " + CurrentBill.Racun_Full_Nr + "    " + str_PT_IZNOS + " " + CurrentBill.Total_Ukupno.ToString("####,##0.00"))
                ' POS printing goes ahead for every interface except COM and LPT, which fall
                ' through to the error message below.
                If varConfig_PRINTER_POS.CurrentPRINTER_INTERFACE <> Enum_PrintInterface.COM And varConfig_PRINTER_POS.CurrentPRINTER_INTERFACE <> Enum_PrintInterface.LPT Then
                    'Start Print
                    Dim RacunPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CurrentBill.Total_Ukupno)
                    ' The bill and print index are handed over before ShowDialog, so they are set
                    ' when the modal print form runs.
                    RacunPrint.SetPrintObjectAndIndex(CurrentBill, Enum_PrintIndex.PRINT_PREGLEDI_RACUN)
                    RacunPrint.ShowDialog()
                Else
                    Dim _msg As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_PrintNotAlowed_COM_LPT, Enum_MessageBox.MSG_ERROR)
                    _msg.ShowDialog()
                End If
            Else
                Dim _msg As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_PrintNotAlowedInDemo, Enum_MessageBox.MSG_ERROR)
                _msg.ShowDialog()
            End If
        Catch ex As Exception
            ' Each method logs with its own numeric code so the error file shows which option
            ' failed; the user sees nothing here.
            mod_log_ErrorFileWrite("340065006001" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

#Region "FUNKCIJA PRINT A4"

    Public Sub StartOption_PRINT_A4()
        Try
            If varConfig_ALLOW_RACUN_PRINT = True Then
                'activity log
                mod_activity_INSERT_ACTIVITY(str_ActLog_ISPIS_RACUNA_A4, str_PT_BROJ + " " + CurrentBill.Racun_Full_Nr + "    " + str_PT_IZNOS + " " + CurrentBill.Total_Ukupno.ToString("####,##0.00"))
                ' Unlike the POS path, A4 printing has no check on the printer interface.
                Dim _Print As New frm_Pub_PRINT_A4
                ' StartPrint gets the bill and index before the dialog is shown modally.
                _Print.StartPrint(CurrentBill, Enum_PrintIndex.PRINT_PREGLEDI_RACUN)
                _Print.ShowDialog()
            Else
                Dim _msg As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_PrintNotAlowedInDemo, Enum_MessageBox.MSG_ERROR)
                _msg.ShowDialog()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("340065006002" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

#Region "FUNKCIJA CREATE_PDF"

    Public Sub StartOption_CREATE_PDF()
        Try
            If varConfig_ALLOW_RACUN_PRINT = True Then
                Dim _pdf_name As String = ""
                ' Only the two configuration values are trimmed, so with v_PoslProstor " PP1 " and
                ' v_NapUredaj "2" the name starts "PP1_2 ", followed by the title, a space and
                ' Racun_Full_Nr as stored.
                _pdf_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_RACUN + " " + CurrentBill.Racun_Full_Nr
                mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, _pdf_name, CurrentBill)
            Else
                Dim _msg As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_PrintNotAlowedInDemo, Enum_MessageBox.MSG_ERROR)
                _msg.ShowDialog()
            End If
        Catch ex As Exception
            ' PDF failures are only shown to the user, not written to the error file.
            Dim _Msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            _Msg.ShowDialog()
        End Try
    End Sub

#End Region

#Region "FUNKCIJA CREATE_EXCEL"

    Public Sub StartOption_CREATE_EXCEL()
        Try
            If varConfig_ALLOW_RACUN_PRINT = True Then
                Dim _Excel_Name As String = ""
                _Excel_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_RACUN + " " + CurrentBill.Racun_Full_Nr
                ' This is the only export that also receives the form's UltraGrid_Main.
                mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, _Excel_Name, CurrentBill, UltraGrid_Main)
            Else
                Dim _msg As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_PrintNotAlowedInDemo, Enum_MessageBox.MSG_ERROR)
                _msg.ShowDialog()
            End If
        Catch ex As Exception
            Dim _Msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            _Msg.ShowDialog()
        End Try
    End Sub
#End Region

#Region "FUNKCIJA EMAIL_SEND"

    Public Sub StartOption_EMAIL_SEND()
        Try
            If varConfig_ALLOW_RACUN_PRINT = True Then
                Dim _email_name As String = ""
                _email_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_RACUN + " " + CurrentBill.Racun_Full_Nr
                mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_PREGLEDI_RACUN, _email_name, CurrentBill)
            Else
                Dim _msg As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_PrintNotAlowedInDemo, Enum_MessageBox.MSG_ERROR)
                _msg.ShowDialog()
            End If
        Catch ex As Exception
            ' The message is shown first, so the error file entry is written only after the user
            ' closes the dialog.
            Dim _Msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            _Msg.ShowDialog()
            mod_log_ErrorFileWrite("340065006004" + vbNewLine + ex.ToString)
        End Try
    End Sub
#End Region


End Class
