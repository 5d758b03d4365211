' Handles totals and output for a warehouse receipt form, working throughout on the shared
' Current_Obj. The totals routine copies the computed net, tax and total amounts into the stored
' ones once the user confirms. It then refreshes the labels and the count differences. Printing
' opens with a media dialog whose index routes to POS, A4, PDF, Excel or e-mail output, and the
' last three build the same file name from fiscal configuration and the document number. Label
' printing first asks for a paper type and a starting label. Every routine catches its own
' exceptions and logs them with a distinct code.
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

#Region "PRINT"

    Sub StartOption_TOTALS()
        Try
            'ask to set totals
            Dim frm As New frm_Pub_MESSAGEBOX(frm_Primka_AskToSet_TOTALS, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
            frm.ShowDialog()

            ' Only OK overwrites the stored amounts; any other result leaves Current_Obj and the
            ' labels as they were.
            If (frm.DialogResult = DialogResult.OK) Then

                'update totals
                Current_Obj.Iznos_Netto = Current_Obj.Iznos_Count_Netto
                Current_Obj.Iznos_PDV = Current_Obj.Iznos_Count_PDV
                Current_Obj.Iznos_Total = Current_Obj.Iznos_Count_Total
                'recalculate labels
                lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
                ' The format "####,##0.00" groups thousands and keeps two decimals, so 1234.5
                ' shows as 1,234.50 with comma grouping.
                lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
                lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")

                'brojčane razlike
                RecalculateAndRedisplay_Count_Data()

            End If

            '---------------------------------------------------------------------------
        Catch ex As Exception
            ' The message shows the full ex.ToString, stack trace included, while the export
            ' routines below show only ex.Message.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8520110039" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT_NALJEPNICA()
        Try
            'NALJEPNICE - TIP PAPIRA!
            Dim frm_TYPE_SELECT As New frm_Input_NALJEPNICA_TIP
            frm_TYPE_SELECT.ShowDialog()

            ' The paper type is read from the dialog's EnumSelNaljpnicaType and used in the print
            ' call only after OK.
            If frm_TYPE_SELECT.DialogResult = DialogResult.OK Then

                'unos početne naljepnice
                mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_2 = CInt(mod_INPUT.mod_Input_INSERT_INTEGER(1, frm_keyboard_Msg_UNOS_ISPIS_NALJEPNICA_POCETAK, False))
                ' A cancelled entry returns the cancel value, which is checked before the
                ' decrement so the sentinel is never shifted, and the routine ends without
                ' printing.
                If mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_2 = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub

                'index!!!
                If mod_variable_Var_INTEGER_2 > 0 Then
                    ' The user enters a 1-based starting label, which is stored 0-based: entering
                    ' 3 stores 2, and 0 stays 0. The value stays in the shared public variable
                    ' rather than going to the print call as an argument.
                    mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_2 = mod_PUBLIC_VARIABLES.mod_variable_Var_INTEGER_2 - 1
                End If

                'print objekt naljepnice - ODABRANI PAPIR!
                mod_PRINT_NALJEPNICA.mod_print_naljepnice_PRINT____M_A_I_N(Me.Current_Obj, Enum_PrintNaljepnicaObject.PRIMKA_KALKULACIJA, frm_TYPE_SELECT.EnumSelNaljpnicaType)

            End If
            '---------------------------------------------------------------------------
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.ToString, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("8530239932" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT()
        Try

            '------------------------------
            'odabir PRINT medija
            Dim frm_SELECT As New frm_Pub_PRINT_SELECT : frm_SELECT.ShowDialog()
            ' Refresh and DoEvents repaint the form once the selection dialog closes, before a
            ' possibly long output begins.
            Me.Refresh() : System.Windows.Forms.Application.DoEvents()
            '------------------------------

            '----- PRINT ------------------
            Select Case frm_SELECT.v_Selected_Index
            ' Any index outside 1 to 5 matches no case, so nothing is output.
            Case 1
                StartOption_PRINT_POS()

            Case 2
                StartOption_PRINT_A4()

            Case 3
                StartOption_CREATE_PDF()

            Case 4
                StartOption_CREATE_EXCEL()

            Case 5
                StartOption_EMAIL_SEND()

            End Select
            '------------------------------

            '--------------------------------
        Catch ex As Exception
            ' Unlike the other routines, a failure here is only logged and no message is shown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34440067000" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT_POS()
        Try
            ' The POS dialog gets the configured POS printer and the document total, and it
            ' receives the print object before ShowDialog so the data is in place when it opens.
            Dim frmPrintPOS As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.Current_Obj.Iznos_Total)
            frmPrintPOS.SetPrintObjectAndIndex(Me.Current_Obj, Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA)
            frmPrintPOS.ShowDialog()
            '--------------------------------
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34440067001" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT_A4()
        Try
            Dim frmPrint As New frm_Pub_PRINT_A4
            ' StartPrint is called before ShowDialog, so the document and print index are set
            ' before the dialog appears.
            frmPrint.StartPrint(Me.Current_Obj, Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA)
            frmPrint.ShowDialog()
            '--------------------------------
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34440067002" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_PDF()
        ' The name is v_PoslProstor, an underscore, v_NapUredaj, a space, the title, a space and
        ' Broj; trimmed values P1 and N2 with title T and number 5 give "P1_N2 T 5".
        Try
            '----------------------
            Dim strFileName As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & _
                varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_PRIMKA & " " & Me.Current_Obj.Broj
            '----------------------

            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA, strFileName, Me.Current_Obj)
            '--------------------------------
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34440067003" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_EXCEL()
        ' The name is built exactly as for the PDF. The Excel export is the only one that is also
        ' given UltraGrid_Main.
        Try
            '----------------------
            Dim strFileName As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & _
                varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_PRIMKA & " " & Me.Current_Obj.Broj
            '----------------------

            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA, strFileName, Me.Current_Obj, UltraGrid_Main)
            '--------------------------------
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34440067004" + vbNewLine + ex.ToString)
        End Try
    End Sub

    Sub StartOption_EMAIL_SEND()
        ' The same name as the PDF and Excel exports is passed with the receipt to the e-mail
        ' routine.
        Try
            '----------------------
            Dim strFileName As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & _
                varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_PRIMKA & " " & Me.Current_Obj.Broj
            '----------------------

            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_PRIMKA, strFileName, Me.Current_Obj)
            '--------------------------------
        Catch ex As Exception
            ' Only ex.Message is shown here, and the full exception text goes to the log.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("34440067005" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

End Class
