Imports System.Net.Mail
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json

Partial Public Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form

    '**************************************************************
    '*** Custom properties 
    '**** used for internal form params
    '**************************************************************

    '**** Form form mode var

#Region "Start Options Area"


#Region "OPT > POPUST"
    Public Sub StartOption_POPUST()
        Try
            'first determin if there is something to do
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then
                'Subroutines like this one are not allowed
                'to throw exceptions, so they have to handle 
                'their errors internally.

                'Show Error Message
                Dim tmpFrm As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                ' Without an active row there is no line to discount, so the user is told and
                ' nothing changes.
                tmpFrm.ShowDialog()

                'Cancel Other stuff from this method
                Exit Sub
            End If

            Dim tmpGridABS_Row As UltraGridRow

            tmpGridABS_Row = Me.UltraGrid_Main.ActiveRow

            'read particular values
            Dim var_ar_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("pns_artikal_id_fk").Value)
            Dim var_ar_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            ' The current discount seeds the input dialog so the user edits from the existing
            ' value.
            Dim var_pns_popust As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("pns_popust").Value)

            Dim varNewPopust As Double = -1

            ' A PC build asks through a numeric dialog; any other program type uses the shared
            ' touch keyboard instance, which SetData refills before each use.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'get the user choice
                Dim tmpFrm_INPUT_NUMBER As New frm_Input_NUMBER(frm_Ponuda_Keyboard_POPUST, var_pns_popust, Enum_InsertNumber.NR_DOUBLE)
                tmpFrm_INPUT_NUMBER.ShowDialog()

                If tmpFrm_INPUT_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                    'read the new value
                    varNewPopust = tmpFrm_INPUT_NUMBER.newValue

                    'DATA VALIDATION - chk for Limits 
                    If varNewPopust < 0 Then
                        ' Discounts are kept within 0 to 99, so a line can never reach 100
                        ' percent; -5 becomes 0 and 150 becomes 99.
                        varNewPopust = 0
                    ElseIf varNewPopust > 99 Then
                        varNewPopust = 99
                    End If

                Else
                    'if the user do not agree...exit
                    Exit Sub
                End If
            Else
                'Use Touch Data
                memFrm_Touch_Keyboard_NUMBER.SetData(var_pns_popust, frm_Ponuda_Keyboard_POPUST, False)
                memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                If memFrm_Touch_Keyboard_NUMBER.DialogResult = DialogResult.OK Then
                    'read the new value
                    varNewPopust = memFrm_Touch_Keyboard_NUMBER.keyboard_Value

                    'DATA VALIDATION - chk for Limits 
                    If varNewPopust < 0 Then
                        ' Same 0 to 99 limit as the PC branch; both branches must change together.
                        varNewPopust = 0
                    ElseIf varNewPopust > 99 Then
                        varNewPopust = 99
                    End If
                Else
                    'if the user do not agree...exit
                    Exit Sub
                End If
            End If

            'forced refresh before do stuff 
            Me.Refresh()
            ' Repaints the form after the dialog closes and before the grid work starts.
            System.Windows.Forms.Application.DoEvents()

            '*******************************************
            'Call the function to add POPUST 
            '*******************************************
            UltraGrid_Main_SET_DISCOUNT_TO_ARTICLE(Me.UltraGrid_Main.ActiveRow.Index, varNewPopust)

            ' Commits the pending cell change to the bound data, so the totals below read the new
            ' discount.
            Me.UltraGrid_Main.UpdateData()

            'signal for save / refresh
            IsFormDirty = True

            ' Totals depend on discounts, so they are recalculated after every discount change.
            RecalculateAndDisplay_Ponuda_TotalValues()
        Catch ex As Exception
            'Error Catching Routine

            Dim strErrorMesageLOG As String

            ' Each handler logs its own fixed numeric code ahead of the exception text, so a log
            ' entry points to one method; keep the codes unique when adding handlers.
            strErrorMesageLOG = "88320025" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
#End Region

#Region "OPT > POPUST PONUDE"
    Public Sub StartOption_POPUST_PONUDE()
        Try
            'first determin if there is something to do
            If Me.UltraGrid_Main.Rows.Count = 0 Then
                'Subroutines like this one are not allowed
                'to throw exceptions, so they have to handle 
                'their errors internally.

                'Show Error Message
                Dim tmpFrm As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                ' An empty quotation has no line to discount, so the user is told and nothing
                ' changes.
                tmpFrm.ShowDialog()

                'Cancel Other stuff from this method
                Exit Sub
            End If

            'Get the NEW value
            Dim varNewPopust As Double = mod_Input_INSERT_INTEGER(-1, frm_Ponuda_Keyboard_POPUST_PONUDA, False)

            'ESC - cancel 
            If varNewPopust = var_Enum_KEYBOARD_NR_CANCELED Then
                'ako je ispitana vrijednost jednaka konstanti
                Exit Sub
            End If

            'DATA VALIDATION - chk for Limits 
            If varNewPopust < 0 Then
                ' The cancel check above must stay before this clamp, so the cancel value is
                ' compared before it can be altered; the limits are the same 0 to 99 as for a
                ' single line.
                varNewPopust = 0
            ElseIf varNewPopust > 99 Then
                varNewPopust = 99
            End If

            ' The quotation-wide discount overwrites the discount of every line, including ones
            ' set individually.
            For Grid_Index As Integer = 0 To Me.UltraGrid_Main.Rows.Count - 1
                '*******************************************
                'Call the function to add POPUST 
                '*******************************************
                UltraGrid_Main_SET_DISCOUNT_TO_ARTICLE(Grid_Index, varNewPopust)
            Next

            Me.UltraGrid_Main.UpdateData()

            'signal for save / refresh
            IsFormDirty = True

            RecalculateAndDisplay_Ponuda_TotalValues()
        Catch ex As Exception
            'Error Catching Routine

            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88321226" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
#End Region

#Region "OPT > NAPOMENA ARTIKLA"
    Public Sub StartOption_NAPOMENA()
        Try
            'first determin if there is something to do
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then
                'Subroutines like this one are not allowed
                'to throw exceptions, so they have to handle 
                'their errors internally.

                'Show Error Message
                Dim tmpFrm As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_msgBox_NoArtikal, Enum_MessageBox.MSG_ERROR)
                tmpFrm.ShowDialog()

                'Cancel Other stuff from this method
                Exit Sub
            End If

            Dim tmpGridABS_Row As UltraGridRow

            tmpGridABS_Row = Me.UltraGrid_Main.ActiveRow

            'read particular values
            Dim var_ar_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("pns_artikal_id_fk").Value)
            Dim var_ar_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            Dim var_pns_napomena As String = mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("pns_napomena").Value)

            'Input Text
            Dim varNewString As String = mod_Input_INSERT_TEXT(var_pns_napomena, CStr(200), frm_Ponuda_Keyboard_NAPOMENA)

            ' A cancelled keyboard returns this marker instead of text; the note is then left
            ' unchanged.
            If varNewString = str_SYS_KEYBOARD_CANCELED Then
                'ako je ispitana vrijednost jednaka konstanti
                Exit Sub
            End If

            'Refresh Form
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            '*******************************************
            'Set the NEW VALUe
            '*******************************************
            Me.UltraGrid_Main.ActiveRow.Cells("pns_napomena").Value = varNewString

            ' Notes do not change any amount, so unlike the discount options, totals are not
            ' recalculated here.
            Me.UltraGrid_Main.UpdateData()

            'signal for save / refresh
            IsFormDirty = True

        Catch ex As Exception
            'Error Catching Routine

            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88388723" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
#End Region

#Region "OPT > DEFINISANJE ZAGLAVLJA"
    Public Sub StartOption_DEFINICIJA_ZAGLAVLJA()
        Try

            Dim tmpFrm As New frm_Manag_PONUDA_Zaglavlje
            tmpFrm.SetData(Me.Current_Obj)

            tmpFrm.ShowDialog()

            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            If tmpFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The header dialog works on the current object, but the form only takes the
                ' result back on OK; Cancel leaves the form data as it was.
                Me.SetData(tmpFrm.CurPonudaObj)

                IsFormDirty = True
            End If

        Catch ex As Exception
            'Error Catching Routine

            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88320026" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
#End Region

#Region "OPT > SAVE and EXIT"
    Public Sub StartOption_SAVE_AND_EXIT()
        Try

            'Section: check if the data is ok...if there is anything weirds we cancels 
            If Current_Obj.Stavke_Ponuda_DView.Count = 0 Then
                ' A quotation with no lines is never inserted or updated; the form stays open.
                Dim tmpFrm_MB As New frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Ponuda ne sadrži ni jednu stavku u listi!", Enum_MessageBox.MSG_ERROR)
                tmpFrm_MB.ShowDialog()
                Exit Sub
            End If

            If enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                ' Insert returns the stored object, which replaces the form's copy, so later
                ' prints and exports use what was saved.
                Current_Obj = var_DatabaseObject.Management_Insert_PONUDA(Current_Obj)
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                ' In edit mode the existing record is updated from the same object.
                var_DatabaseObject.Management_Update_PONUDA(Current_Obj)
            End If

            'set that there is no unsaved data
            IsFormDirty = False

            'close the forms
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            'Show Message
            Dim tmpFrm As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            ' On failure DialogResult is not set, so the form stays open with the edits still
            ' marked unsaved, and the full exception text is shown.
            tmpFrm.ShowDialog()

            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88320027" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
#End Region

#Region "OPT > EXIT"
    ''' <summary>
    ''' Closes with Cancel; nothing is saved here.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try

            'jsut close
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88320028" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
#End Region

#Region "OPT > PRINT"
    Public Sub StartOption_PRINT()
        Try

            'select the option 
            Dim tmpFrm As New frm_Pub_PRINT_SELECT
            tmpFrm.ShowDialog()

            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            ' 1 receipt printer, 2 A4, 3 PDF, 4 Excel, 5 email; any other index does nothing.
            Select Case tmpFrm.v_Selected_Index
                Case 1
                    StartOption_PRINT_POS()
                Case 2
                    StartOption_PRINT_A4()
                Case 3 'pdf
                    StartOption_CREATE_PDF()
                Case 4 'excel
                    StartOption_CREATE_EXCEL()
                Case 5 'email
                    StartOption_EMAIL_SEND()
            End Select

        Catch ex As Exception


            'Error Catching Routine
            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88320029" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
    Public Sub StartOption_PRINT_POS()
        Try

            'Print it...
            Dim tmpFrmPOS As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Current_Obj.Tot_Ukupno)

            ' The receipt printer form gets the configured POS printer and the quotation total,
            ' then the object to print.
            tmpFrmPOS.SetPrintObjectAndIndex(Current_Obj, Enum_PrintIndex.PRINT_MANAG_PONUDA)
            tmpFrmPOS.ShowDialog()

        Catch ex As Exception


            'Error Catching Routine
            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88320030" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try

            'Print it...

            Dim tmpFrmA4 As New frm_Pub_PRINT_A4
            ' The A4 print is prepared before its form is shown.
            tmpFrmA4.StartPrint(Current_Obj, Enum_PrintIndex.PRINT_MANAG_PONUDA)

            tmpFrmA4.ShowDialog()

        Catch ex As Exception


            'Error Catching Routine
            Dim strErrorMesageLOG As String

            strErrorMesageLOG = "88320031" & vbNewLine
            strErrorMesageLOG &= ex.ToString


            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try

            ' File name is "<premises>_<device> <title> <number>", built the same way for PDF,
            ' Excel and email; keep the three in step.
            Dim var_File_Name As String

            '*************************************************************
            '** get File name 
            var_File_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PONUDA & " " & Current_Obj.Broj

            'create the pdf file...
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_MANAG_PONUDA, var_File_Name, Current_Obj)

        Catch ex As Exception
            'Show Error Message
            Dim tmpFrm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            ' Export errors show only the message to the user; the full text still goes to the
            ' log.
            tmpFrm.ShowDialog()

            Dim strErrorMesageLOG As String
            strErrorMesageLOG = "88320032" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)

        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try

            Dim var_File_Name As String

            '*************************************************************
            '** get File name 
            var_File_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PONUDA & " " & Current_Obj.Broj

            'create the Excel file...
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_MANAG_PONUDA, var_File_Name, Current_Obj, UltraGrid_Main)

        Catch ex As Exception
            'Show Error Message
            Dim tmpFrm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            tmpFrm.ShowDialog()

            Dim strErrorMesageLOG As String
            strErrorMesageLOG = "88320033" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)

        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try

            Dim var_File_Name As String

            '*************************************************************
            '** get File name 
            var_File_Name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_PONUDA & " " & Current_Obj.Broj

            'send the e-mail...
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_MANAG_PONUDA, var_File_Name, Current_Obj)

        Catch ex As Exception
            'Show Error Message
            Dim tmpFrm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            tmpFrm.ShowDialog()

            Dim strErrorMesageLOG As String
            strErrorMesageLOG = "88320034" & vbNewLine
            strErrorMesageLOG &= ex.ToString

            'log exception
            mod_log_ErrorFileWrite(strErrorMesageLOG)

        End Try
    End Sub

#End Region

#End Region


#Region "Funktions Area"


#End Region


End Class
