''' <summary>
''' Lista transakcija kartičnog terminala M2PAY za odabrano razdoblje (SetData), s ukupnim iznosima.
''' F6 ispisuje potvrdu odabrane transakcije na POS printer, F7 ispisuje listu (POS, A4, PDF, Excel, e-mail).
''' </summary>
Public Class Frm_Custom_M2PAY_Transakcije_List

    ''' <summary>
    ''' Report object handed in by SetData. The grid, the totals label and every output path in
    ''' StartOption_PRINT read from it, so SetData must run before F7 or the Ispis button is used.
    ''' </summary>
    Private Var_CurrentObj As cls_M2PAY_TRANSAKCIJE_List

    Public Sub New()
        ' InitializeComponent must create the controls before Display_GUI styles them, and
        ' SetAllStaticStrings then fills their texts. An exception here is only logged, so the
        ' form can still open partly set up.
        Try
            InitializeComponent()
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_M2PAY_TRANSAKCIJE_List)
        ' Binds the grid to the prepared result view and fills the header labels from the same
        ' object. Nothing is queried here, and a second call replaces the shown data. The totals
        ' line joins three stored values and adds nothing itself: IZNOS 120, NAPOJNICE 5 and
        ' UKUPNO 125 give "120.00 + 5.00 = 125.00 EUR", with the separators taken from the current
        ' culture.
        Try
            Var_CurrentObj = inObj
            UltraGrid_Main.DataSource = Var_CurrentObj.ResList_Dview
            UltraGrid_Main.Text = "Broj transakcija: " & Var_CurrentObj.ResList_Dview.Count
            ' StartOption_PRINT reuses this period text as the end of the export file name.
            lbl_period.Text = Var_CurrentObj.QueryObj.Query_m2pay_vrijeme_start.ToString("dd.MM.yyyy") & " - " & Var_CurrentObj.QueryObj.Query_m2pay_vrijeme_end.ToString("dd.MM.yyyy")
            lbl_ukupno.Text = Var_CurrentObj.IZNOS.ToString("####,##0.00") & " + " & Var_CurrentObj.NAPOJNICE.ToString("####,##0.00") & " = " & Var_CurrentObj.UKUPNO.ToString("####,##0.00") & " EUR"
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Escape sets DialogResult to Cancel, which closes the form when it was opened with
            ' ShowDialog. F6 and F7 run the same methods as the Potvrda and Ispis buttons.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F6
                    StartOption_POTVRDA()
                Case Keys.F7
                    StartOption_PRINT()
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Me.Text = "M2PAY TRANSAKCIJE"
        lbl_main.Text = "M2PAY TRANSAKCIJE"
        lbl_description.Text = "Transakcije kartičnog terminala za odabrano razdoblje."
        lbl_stat_period.Text = "Razdoblje:"
        lbl_stat_ukupno.Text = "Iznos + napojnice:"
        lbl_F_options.Text = "F6 - Potvrda transakcije    F7 - Ispis    ESC - Izlaz"
        UltraButton_Potvrda.Text = "Potvrda"
        UltraButton_Ispis.Text = "Ispis"
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_period)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat_ukupno)
            SET_GUI_FORMS_LABEL_MAIN(lbl_period)
            SET_GUI_FORMS_LABEL_MAIN(lbl_ukupno)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options)
            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            ' On the PC program type the buttons are hidden, the F-key legend is shown and the
            ' grid fills the form. On other types the buttons stay visible and the legend is
            ' hidden.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            For Each btn As Infragistics.Win.Misc.UltraButton In New Infragistics.Win.Misc.UltraButton() {UltraButton_Potvrda, UltraButton_Ispis, UltraButton_Cancel, UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = Not IsPC
            Next
            lbl_F_options.Visible = IsPC
            If IsPC Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Potvrda.Click, UltraButton_Ispis.Click, UltraButton_Cancel.Click
        Try
            ' The button is matched by its Name string, so a button renamed in the designer
            ' matches no case and its click does nothing.
            Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Potvrda"
                    StartOption_POTVRDA()
                Case "UltraButton_Ispis"
                    StartOption_PRINT()
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            ' The pressed button's Name is the only thing that tells the shared navigation helper
            ' which of the four buttons was used.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the newly activated row keeps the highlight on the row that F6 prints,
            ' whether it was reached by mouse, keys or the navigation buttons.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first hidden and read-only, then only the six below are shown. Each
            ' gets its caption, format, width, header and cell alignment, and position 0 to 5. The
            ' keys must match column names in ResList_Dview.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "m2pay_vrijeme", "Vrijeme", "dd.MM.yyyy HH:mm", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", "Račun", "", 80, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "m2pay_Var_PRINT_STATUS", "Status", "", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "m2pay_Var_PRINT_Iznos", "Iznos", "####,##0.00", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "m2pay_Var_PRINT_Tip", "Napojnica", "####,##0.00", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "m2pay_Var_PRINT_Ukupno", "Ukupno", "####,##0.00", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
        Catch ex As Exception
            mod_log_ErrorFileWrite("6000008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ponovni ispis potvrde odabrane transakcije.
    ''' </summary>
    Public Sub StartOption_POTVRDA()
        Try
            ' With no active row the method returns quietly, so F6 on an empty list does nothing.
            If UltraGrid_Main.ActiveRow Is Nothing Then Return
            Dim objTrans As cls_M2PAY_TRANSACTION_RESULT = mod_OBJECT_FROM_ROW.mod_objects_from_row_Get_M2PAY_TRANSACTION_RESULT_From_UltraGridRow(UltraGrid_Main.ActiveRow)
            ' The POS form gets the POS printer settings and this transaction's own total. The
            ' print index picks the single-transaction sale-info layout instead of the list layout
            ' used by F7.
            Dim frm_Print As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, objTrans.Var_PRINT_Ukupno)
            frm_Print.SetPrintObjectAndIndex(objTrans, Enum_PrintIndex.PRINT_M2PAY_SALE_INFO)
            frm_Print.ShowDialog()
        Catch ex As Exception
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Err.ShowDialog()
            mod_log_ErrorFileWrite("6000009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT()
        Try
            ' The selection dialog sets v_Selected_Index: 1 gives the POS printer, 2 the A4 form,
            ' 3 PDF, 4 Excel (which also gets the grid) and 5 e-mail. Any other value matches no
            ' case, and nothing is output.
            Dim frm_PrintOptions As New frm_Pub_PRINT_SELECT
            frm_PrintOptions.ShowDialog()
            ' Repaints the list and processes pending messages after the selection dialog closes,
            ' before a print form or a file export starts.
            Me.Refresh()
            Application.DoEvents()

            ' Only the file outputs use this name. It is built from the trimmed v_PoslProstor and
            ' v_NapUredaj and the period label: "PP1 " and " 2" give "PP1_2 M2PAY transakcije "
            ' followed by the period text.
            Dim FileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " M2PAY transakcije " & lbl_period.Text
            Select Case frm_PrintOptions.v_Selected_Index
                Case 1
                    ' POS and A4 output both pass the whole result object with the list print
                    ' index. The POS form also receives the list's UKUPNO total.
                    Dim frm_Print As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Var_CurrentObj.UKUPNO)
                    frm_Print.SetPrintObjectAndIndex(Var_CurrentObj, Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE)
                    frm_Print.ShowDialog()
                Case 2
                    Dim frm_Print As New frm_Pub_PRINT_A4
                    frm_Print.StartPrint(Var_CurrentObj, Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE)
                    frm_Print.ShowDialog()
                Case 3
                    mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE, FileName, Var_CurrentObj)
                Case 4
                    mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE, FileName, Var_CurrentObj, UltraGrid_Main)
                Case 5
                    mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_M2PAY_TRANSAKCIJE, FileName, Var_CurrentObj)
            End Select
        Catch ex As Exception
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Err.ShowDialog()
            mod_log_ErrorFileWrite("6000010" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
