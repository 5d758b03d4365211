' Handles the closing actions of the IZDATNICA document form: posting, cancelling, saving on exit,
' and producing printed or exported output. Posting checks the date and grid rows and asks for
' confirmation. It then recalculates through Current_Obj, inserts or updates the document with
' Proknjizeno set, and closes the form with OK. Cancelling deletes the stored record when one
' exists. Both clear the exit flags so that StartOption_EXIT does not save again, while the print
' choices route to POS, A4, PDF, Excel or email. Each method catches its own errors and logs them
' under a fixed code.
Imports Infragistics.Win.UltraWinGrid
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.BaseClass_Win_Skladiste

Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Posts the document. Each early check shows an error box and returns without writing to the
    ''' database or setting DialogResult, so the form stays open for correction.
    ''' </summary>
    Public Sub StartOption_KNJIZENJE()
        Try
            'ako je datum_dok prazno tada izlazi van sa porukom
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            If lbl_datum.Text = "" Then
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Izdatnica_Knjizenje_NemaDatuma, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            'ako nema stavi u grid tada javi poruku i izadi 
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            If UltraGrid_Main.Rows.Count = 0 Then
                ' A document with no grid rows cannot be posted, even if the date is filled in.
                Dim frm As New frm_Pub_MESSAGEBOX(frm_Izdatnica_Knjizenje_NemaStavki, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()
                Exit Sub
            End If
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'


            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            'javi poruku da li želite proknjížiti dokument
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            Dim frm2 As New frm_Pub_MESSAGEBOX(frm_Izdatnica_KnjiziPrimku_ASK, Enum_MessageBox.MSG_QUESTION)
            frm2.ShowDialog()
            ' Any result other than OK, including closing the question box, cancels posting before
            ' recalculation or saving.
            If frm2.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'

            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            'pozivanje metode koja ce izračunati kolicine i iznose
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            Current_Obj.Recalculate_ALL()
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'

            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            ' ovdje se postavljaju količine ARTIKLA (skladište) i spremaju                     -
            ' u bazu podatka kao i IZDATNICA dokument.                                             -
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            Redisplay_Count_Data()
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            Dim Doc As cls_sklad_IZDATNICA_Item = GetIzdatnica()
            ' Posting saves with Proknjizeno True, while StartOption_EXIT saves with False, so the
            ' flag distinguishes a posted save from a plain save on exit.
            Doc.Proknjizeno = True
            ' An ID of -1 marks a document not yet stored, so it is inserted and the returned
            ' object replaces Doc; any other ID updates the existing record.
            If Doc.ID = -1 Then
                Doc = var_DatabaseObject.DBase_Skladiste_Insert_IZDATNICA(Doc)
            Else
                var_DatabaseObject.DBase_Skladiste_Update_IZDATNICA(Doc)
            End If
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            ' isključi poruku "želite li spremiti dokument" kod izlaza van
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            NeedToSaveOnExit = False

            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            ' isključi logiranje poruke "izlaz bez spremanje PROMJENA"
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            NeedMsgBoxOnExit = False
            ' This is reached only after the save succeeded, because an exception jumps to Catch.
            ' The exit flags were already cleared, so closing the form with OK does not trigger a
            ' second, unposted save.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' The user sees only the message, while the log gets the full exception under this
            ' method's code; DialogResult stays unset, so the form remains open.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("56340818" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Cancels the document after confirmation. Both a stored and a never-saved document close the
    ''' form with OK, but only a stored one, with an ID other than -1, is deleted from the database.
    ''' </summary>
    Public Sub StartOption_PONISTI_IZDATNICU()
        Try
            'javi poruku da li zaista želite poništiti izdatnicu
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            Dim frm As New frm_Pub_MESSAGEBOX(frm_Izdatnica_PonistiIzdatnicu_ASK, Enum_MessageBox.MSG_QUESTION)
            frm.ShowDialog()
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            'obriši zapis iz baze
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'
            If Current_Obj.ID <> -1 Then var_DatabaseObject.DBase_Skladiste_Delete_IZDATNICA(Current_Obj.ID)
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            ' isključi poruku "želite li spremiti dokument" kod izlaza van
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            NeedToSaveOnExit = False
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            ' isključi logiranje poruke "izlaz bez spremanje PROMJENA"
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            NeedMsgBoxOnExit = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("56340819" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Saves the document unposted when the form closes. For example, after a successful posting
    ''' NeedToSaveOnExit is False, so this returns at the first check instead of overwriting the
    ''' posted record with Proknjizeno False.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try
            If NeedToSaveOnExit = False Then Exit Sub
            If Me.IsFormDirty = False Then Exit Sub
            ' The user chose to leave without saving changes, so nothing is written.
            If enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA Then Exit Sub
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
            Dim Doc As cls_sklad_IZDATNICA_Item = GetIzdatnica()
            Doc.Proknjizeno = False
            If Doc.ID = -1 Then
                ' Insert versus update follows the same ID -1 rule as in posting.
                Doc = var_DatabaseObject.DBase_Skladiste_Insert_IZDATNICA(Doc)
            Else
                var_DatabaseObject.DBase_Skladiste_Update_IZDATNICA(Doc)
            End If
            '--'--'--'--'--'--'--'--'--'--'--'--'--'--'--
        Catch ex As Exception
            ' A failed exit save is shown and logged, but the method still returns normally, so
            ' the caller proceeds with closing.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("56340821" & vbCrLf & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the output choice dialog and dispatches on its index: 1 POS, 2 A4, 3 PDF, 4 Excel, 5
    ''' email. Any other index does nothing.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim frm As New frm_Pub_PRINT_SELECT
            frm.ShowDialog()
            ' Repaints this form after the choice dialog closes, before the possibly slow output
            ' work begins.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            Select Case frm.v_Selected_Index
                Case 1
                    Call StartOption_PRINT_POS()
                Case 2
                    Call StartOption_PRINT_A4()
                Case 3
                    Call StartOption_CREATE_PDF()
                Case 4
                    Call StartOption_CREATE_EXCEL()
                Case 5
                    StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            ' Here errors are only logged, not shown; the called methods show their own errors.
            mod_log_ErrorFileWrite("3340787000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS dialog gets the configured POS printer and
            ' Current_Obj.Count_Zaduzenje_UKUPNO at construction, then the document and print
            ' index before it is shown.
            Dim frm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Current_Obj.Count_Zaduzenje_UKUPNO)
            frm.SetPrintObjectAndIndex(Current_Obj, mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA)
            frm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3340787001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try
            Dim frm As New frm_Pub_PRINT_A4
            '-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'
            ' kreiraj pdf dokument
            '-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'
            frm.StartPrint(Current_Obj, mod_CONSTANTS.Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA)
            '-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'
            frm.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("3340787002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try
            ' The file name joins the trimmed configuration values, the title and the document
            ' number. For example, v_PoslProstor " P1 ", v_NapUredaj "2" and Broj 15 give "P1_2 "
            ' & str_Report_Title_IZDATNICA & " 15".
            Dim str_ReportFileName As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & _
                "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_IZDATNICA & " " & Current_Obj.Broj

            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA, str_ReportFileName, Current_Obj)


        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("3340787003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try
            ' The same name is built as for PDF, and the Excel export also receives UltraGrid_Main
            ' alongside Current_Obj.
            Dim str_ReportFileName As String = _
                varConfig_FISKALIZACIJA.v_PoslProstor.Trim & _
                "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                str_Report_Title_IZDATNICA & " " & Current_Obj.Broj

            '-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-
            ' kreiraj excel dokument
            '-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA, str_ReportFileName, Current_Obj, UltraGrid_Main)
            '-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-'-

        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("3340787004" & vbCrLf & ex.ToString)
        End Try
    End Sub


    Public Sub StartOption_EMAIL_SEND()

        Try
            ' The email uses the same file name pattern as the PDF and Excel exports, so all three
            ' outputs for one document share a name.
            Dim str_ReportFileName As String = _
                                   varConfig_FISKALIZACIJA.v_PoslProstor.Trim & _
                                   "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                                   str_Report_Title_IZDATNICA & " " & Current_Obj.Broj


            '-'-'-'-'-'-'-'-'-'-'-'-'-
            ' pošalji MAIL
            '-'-'-'-'-'-'-'-'-'-'-'-'-
            mod_print_email_EMAIL_SEND( _
                                        Enum_PrintIndex.PRINT_SKLADISTE_IZDATNICA, _
                                        str_ReportFileName, _
                                        Current_Obj _
                                        )
            '-'-'-'-'-'-'-'-'-'-'-'-'-
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_log_ErrorFileWrite("3340787005" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
