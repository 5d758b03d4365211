' Shows one employee's daily financial report in a dialog. The caller constructs the form, calls
' SetData with a cls_izvj_Fin_DJELATNIK, and then shows it. SetData fills the header labels, and
' the Load handler writes the per-payment-type turnover from two data tables of that same object
' into the rich text box. Printing through F7 or the Print button hands the same object to the POS
' print form. Keys or touch buttons change the text box font size within fixed limits, and every
' handler logs failures under its own numeric code instead of rethrowing.
Imports Infragistics.Win.Misc
Public Class frm_Djelatnik_IZVJ_FINANC_DJELATNIK

    ''' <summary>
    ''' Report data set by SetData. The Load handler and StartOption_PRINT both read it, so it must
    ''' be assigned before the form is shown or printed; otherwise their catch blocks handle the
    ''' resulting exception.
    ''' </summary>
    Public CurrentDetailObj As cls_izvj_Fin_DJELATNIK
    Dim v_NR_TOTAL_LENGTH As Integer = 40
    ''' <summary>
    ''' Column width for each half of a report line in DisplayResult_FINANC_PO_VRSTAMA_PLACANJA: the
    ''' name column and the amount column each get 20.
    ''' </summary>
    Dim v_NR_HALF_LENGTH As Integer = 20

    Public Sub New()
        Try
            ' Must run first, because the following calls style and relabel controls that only
            ' exist after InitializeComponent.
            Me.InitializeComponent()
            Me.Display_GUI()
            Me.SetAllStaticStrings()
        Catch ex As Exception
            ' Each handler in this form logs its own code in the 332891xxx range, followed by the
            ' full exception text, so the failing member can be found in the error file.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_DnevniUtrzak_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            'On Form_Load display PROMET PO VRSTAMA PLACANJA
            Me.DisplayResult_FINANC_PO_VRSTAMA_PLACANJA()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_DnevniUtrzak_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Keyboard shortcuts mirror the touch buttons that Display_GUI hides on PC installs:
            ' F7 prints, plus and minus change the font, F10 and F11 open the shared calculator
            ' and calendar dialogs, and Escape closes with Cancel.
            If e.KeyCode = Keys.F7 Then
                Me.StartOption_PRINT()
            ElseIf e.KeyCode = Keys.Oemplus Then
                Me.IncrementFont()
            ElseIf e.KeyCode = Keys.OemMinus Then
                Me.DecrementFont()
            ElseIf e.KeyCode = Keys.F10 Then
                mod_STARTUP.memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                mod_STARTUP.memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' The Cancel button closes the dialog with DialogResult.OK, while Escape closes it
            ' with Cancel, so callers see different results for the two exits.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Print_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Print.Click
        Try
            Me.StartOption_PRINT()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_izvj_Fin_DJELATNIK)
        Try
            Me.CurrentDetailObj = inObj
            ' Fills only the header labels; the detail lines are written later by the Load
            ' handler. Amounts use the "####,##0.00" format, so 1234.5 shows as "1,234.50" and 0
            ' shows as "0.00".
            Me.lbl_nadnevak.Text = Me.CurrentDetailObj.SelectedDay.ToString("dd.MM.yyyy")
            Me.lbl_kon_name.Text = Me.CurrentDetailObj.Djelatnik_Name
            Me.lbl_Iznos.Text = Me.CurrentDetailObj.tot_TOTAL.ToString("####,##0.00")
            Me.lbl_Polog.Text = Me.CurrentDetailObj.DnevniPolog.ToString("####,##0.00")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' The window caption and the headline label share the same language string.
            Me.Text = mod_LANGUAGE.frm_Djel_UtrzakDjel_MainLabel
            Me.lbl_main.Text = mod_LANGUAGE.frm_Djel_UtrzakDjel_MainLabel
            Me.lbl_Stat_1.Text = mod_LANGUAGE.str_PT_NAZIV_DJELATNIKA
            Me.lbl_Stat_2.Text = mod_LANGUAGE.str_PT_OSTVARENI_PROMET
            Me.lbl_Stat_3.Text = mod_LANGUAGE.str_PT_NADNEVAK
            Me.lbl_Stat_4.Text = mod_LANGUAGE.str_PT_UKUPAN_DNEVNI_POLOG

            Me.lab_F_options.Text = mod_LANGUAGE.frm_Djel_UtrzakDjel_Foptions
            Me.UltraButton_Plus.Text = mod_LANGUAGE.str_Btn_PLUS
            Me.UltraButton_Minus.Text = mod_LANGUAGE.str_Btn_MINUS
            Me.UltraButton_Print.Text = mod_LANGUAGE.str_Btn_ISPIS

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT()
        Try
            ' The print form gets the printer configuration and the total, then the whole detail
            ' object with the print index that selects the employee-turnover layout. It is shown
            ' modally and disposed once it closes.
            Dim vMyForm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.CurrentDetailObj.tot_TOTAL)
            vMyForm.SetPrintObjectAndIndex(Me.CurrentDetailObj, Enum_PrintIndex.PRINT_DJELATNIK_PROMET)
            vMyForm.ShowDialog()
            vMyForm.Dispose()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            'LABELS
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_2)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_3)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_4)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kon_name)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Iznos)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Polog)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nadnevak)
            ' TEXTBOX
            Call mod_GUI_MAIN.SET_GUI_FORMS_RICH_TEXTBOX(Me.rtxt)
            ' BUTTONS "UP,DOWN"
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Plus)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Minus)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Print)

            ' PC installs use a keyboard, so the touch buttons are hidden and the label listing
            ' the F-key options is shown instead; any other program type gets the reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                'PC
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_Plus.Visible = False
                Me.UltraButton_Minus.Visible = False

                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_Print.Visible = False
                Me.lab_F_options.Visible = True
            Else
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_Plus.Visible = True
                Me.UltraButton_Minus.Visible = True

                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_Print.Visible = True
                Me.lab_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayResult_FINANC_PO_VRSTAMA_PLACANJA()
        Try

            Dim vARR_COUNT As Integer
            Dim vITEM_TOT As Double
            Dim vITEM_COUNT As Integer

            Dim vPCT_PP_PROMET_SYS As Double
            Dim vARR_COUNT_SYS As Integer
            Dim vITEM_COUNT_SYS As Integer


            ' Writes two sections, each a caption followed by one line per table row: first the
            ' detailed payment types by np_name, then the summary by sypl_name_long. Each line is
            ' the name passed with width 20 to the spaces-after helper, then the formatted TOTAL
            ' passed with width 20 to the spaces-before helper, then a newline.
            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA
            rtxt.Text += vbNewLine
            ' With an empty table, only the caption and a newline are written, and the blank lines
            ' around the rows are skipped.
            If Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count <> 0 Then

                rtxt.Text += vbNewLine
                vARR_COUNT = Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
                For vITEM_COUNT = 0 To vARR_COUNT - 1
                    ' TOTAL is read as a Double through implicit conversion, so a DBNull or
                    ' non-numeric value throws and is caught below.
                    vITEM_TOT = Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(vITEM_COUNT).Item("TOTAL")
                    rtxt.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(vITEM_COUNT).Item("np_name")), v_NR_HALF_LENGTH)
                    rtxt.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(vITEM_TOT.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbNewLine
                Next
                rtxt.Text += vbNewLine
            End If

            rtxt.Text += vbNewLine
            rtxt.Text += str_frmReportFin_Caption_PROMET_PO_VRSTAMA_PLACANJA_ZBIRNO
            rtxt.Text += vbNewLine
            ' Same layout as the detail section, but using the summary table and its long name
            ' column.
            If Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count <> 0 Then

                rtxt.Text += vbNewLine
                ' PRINT DATA NAZIVA tabele SYS
                vARR_COUNT_SYS = Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows.Count
                For vITEM_COUNT_SYS = 0 To vARR_COUNT_SYS - 1
                    vPCT_PP_PROMET_SYS = Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(vITEM_COUNT_SYS).Item("TOTAL")
                    rtxt.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_AFTER(mod_convert_data_DB_To_APP_Get_TEXT(Me.CurrentDetailObj.Promet_PO_NACINU_PLACANJA_SYS_DTable.Rows(vITEM_COUNT_SYS).Item("sypl_name_long")), v_NR_HALF_LENGTH)
                    rtxt.Text += mod_FORMAT_TEXT.mod_text_format_Add_SPACES_BEFORE(vPCT_PP_PROMET_SYS.ToString("####,##0.00"), v_NR_HALF_LENGTH)
                    rtxt.Text += vbNewLine
                Next
                rtxt.Text += vbNewLine
            End If

        Catch ex As Exception
            ' Unlike the other handlers, this one also shows the exception text in a message box
            ' before logging it.
            Dim vMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            vMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891010" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub IncrementFont()
        Try
            ' Font.Size is a Single, and assigning it to an Integer rounds it; the new font is
            ' built from that rounded value.
            Dim vFontSize As Integer = Me.rtxt.Font.Size
            ' Growth stops once the size reaches 16; each step rebuilds the font as bold Courier
            ' New one point larger, for example 10 becomes 11.
            If vFontSize <> 16 Then
                Dim vNewFontObj As System.Drawing.Font = New Font("Courier New", vFontSize + 1, FontStyle.Bold)
                Me.rtxt.Font = vNewFontObj
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DecrementFont()
        Try
            Dim vFontSize As Integer = Me.rtxt.Font.Size
            ' The lower limit is 8; each step rebuilds the font as bold Courier New one point
            ' smaller, for example 10 becomes 9.
            If vFontSize <> 8 Then
                Dim vNewFontObj As System.Drawing.Font = New Font("Courier New", vFontSize - 1, FontStyle.Bold)
                Me.rtxt.Font = vNewFontObj
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891013" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Private Sub UltraButton_up_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click
        Try
            ' The on-screen arrow buttons pass a named arrow key to
            ' mod_WIN_API.Keyboard_SimulateClick, standing in for a physical keyboard on non-PC
            ' installs where these buttons are visible.
            Call mod_WIN_API.Keyboard_SimulateClick("Arrow_up")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_down_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click
        Try
            Call mod_WIN_API.Keyboard_SimulateClick("Arrow_down")
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Plus_Click(sender As Object, e As EventArgs) Handles UltraButton_Plus.Click
        Try
            ' Shares the 16-point limit with the plus key in the KeyDown handler.
            Me.IncrementFont()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Minus_Click(sender As Object, e As EventArgs) Handles UltraButton_Minus.Click
        Try
            ' Shares the 8-point limit with the minus key in the KeyDown handler.
            Me.DecrementFont()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("332891017" & vbNewLine & ex.ToString)
        End Try
    End Sub



End Class
