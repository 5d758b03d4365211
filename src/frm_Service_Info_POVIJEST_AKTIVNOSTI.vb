''' <summary>
''' Povijest aktivnosti djelatnika za odabrani period (Servis_Get_ACTIVITY_LOG): pregled, ispis, brisanje
''' zapisa i brisanje cijelog perioda (frm_Pub_WAIT_BW_MAIN, BRISI_ACTIVITY_LOG).
''' </summary>
Public Class frm_Service_Info_POVIJEST_AKTIVNOSTI

    ''' <summary>
    ''' Holds the last list passed to SetData; RefreshData reuses its period, so deletes rely on it
    ''' being set.
    ''' </summary>
    Private var_CurrentObj As cls_ser_POVIJEST_AKTIVNOSTI_List

    Public Sub New()
        Try
            InitializeComponent()
            ' Styling runs before the texts; the program type read there decides which buttons and
            ' F-key labels stay visible.
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204000" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F7 prints, F8 deletes the active record and F9 deletes the whole shown period; the touch
    ''' buttons call the same three methods.
    ''' </summary>
    Private Sub frm_Service_Info_POVIJEST_AKTIVNOSTI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F7
                    StartOption_ISPIS()
                Case Keys.F8
                    StartOption_BRISANJE()
                Case Keys.F9
                    StartOption_BRISANJE_PERIODA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.Text = "POVIJEST AKTIVNOSTI"
            ' This headline is replaced by SetData with one that carries the shown period.
            lbl_main.Text = "POVIJEST AKTIVNOSTI"
            lbl_description.Text = "Aktivnosti djelatnika zapisane dok je uključeno praćenje aktivnosti (sistemske postavke)."
            lbl_F_options_1.Text = "F7 - ispis     F8 - brisanje zapisa     F9 - brisanje perioda"
            lbl_F_options_2.Text = "ESC - izlaz"
            UltraButton_Ispis.Text = mod_LANGUAGE.str_Btn_ISPIS
            UltraButton_Brisi.Text = mod_LANGUAGE.str_Btn_BRISI
            UltraButton_BrisiPeriod.Text = "Brisanje perioda"
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ispis)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_BrisiPeriod)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            'ovisno o tipu aplikacije (PC - tipkovnica, TOUCH - gumbi)
            Dim IsTouch As Boolean = (mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> mod_CONSTANTS.Enum_PROGRAM_TYPE.PC)
            ' Every program type other than PC counts as touch: on-screen buttons show and the
            ' F-key hints hide; on PC it is the other way round.
            UltraButton_Ispis.Visible = IsTouch
            UltraButton_Brisi.Visible = IsTouch
            UltraButton_BrisiPeriod.Visible = IsTouch
            UltraButton_Cancel.Visible = IsTouch
            UltraButton_page_up.Visible = IsTouch
            UltraButton_up.Visible = IsTouch
            UltraButton_down.Visible = IsTouch
            UltraButton_page_down.Visible = IsTouch
            lbl_F_options_1.Visible = Not IsTouch
            lbl_F_options_2.Visible = Not IsTouch
            ' With the buttons hidden, the grid fills the whole form.
            If Not IsTouch Then UltraGrid_Main.Dock = DockStyle.Fill
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_up.Click
        Try
            ' The helper is given the button's Name, so the four navigation buttons must keep
            ' their designer names.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButtons_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Ispis.Click, UltraButton_Brisi.Click, UltraButton_BrisiPeriod.Click
        Try
            ' Dispatch is by control Name; a renamed button would match no case and its click
            ' would do nothing.
            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case "UltraButton_Ispis" : StartOption_ISPIS()
                Case "UltraButton_Brisi" : StartOption_BRISANJE()
                Case "UltraButton_BrisiPeriod" : StartOption_BRISANJE_PERIODA()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, so the highlight follows the keyboard and the
            ' navigation buttons and StartOption_BRISANJE acts on the row the user sees marked.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204006" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are hidden and locked; ac_id_pk stays hidden but remains in each row,
            ' where StartOption_BRISANJE reads it.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Four columns are shown, with indexes 0 to 3; their names must match columns of the
            ' bound data view.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ac_time", mod_LANGUAGE.str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm:ss", 130, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ac_korisnik", mod_LANGUAGE.str_GridHeader_DJELATNIK, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ac_action", mod_LANGUAGE.str_GridHeader_NAZIV, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ac_description", mod_LANGUAGE.str_GridHeader_OPIS, "", 300, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204007" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal inObj As cls_ser_POVIJEST_AKTIVNOSTI_List)
        Try
            var_CurrentObj = inObj
            ' Binding to the list's data view replaces the grid content; RefreshData comes through
            ' here too, so headline and count are rebuilt after each delete.
            UltraGrid_Main.DataSource = var_CurrentObj.ResList_Dview
            lbl_main.Text = "POVIJEST AKTIVNOSTI " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " - " & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Row count in the grid caption, from the same view the grid is bound to.
            UltraGrid_Main.Text = mod_LANGUAGE.str_PT_BROJ_STAVKI_U_LISTI & " " & var_CurrentObj.ResList_Dview.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204020" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub RefreshData()
        ' Re-reads the log from the database for the same start and end dates and passes the new
        ' list through SetData; it needs var_CurrentObj to be set already.
        SetData(mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Get_ACTIVITY_LOG(var_CurrentObj.Selected_Day_Start, var_CurrentObj.Selected_Day_End))
    End Sub

    ''' <summary>
    ''' Ispis na POS ili A4 pisac, PDF, Excel ili e-mail (frm_Pub_PRINT_SELECT: 1 POS, 2 A4, 3 PDF, 4 Excel, 5 e-mail).
    ''' </summary>
    Public Sub StartOption_ISPIS()
        Try
            ' Nothing to print before SetData has supplied data.
            If var_CurrentObj Is Nothing Then Exit Sub
            Dim objSelect As New frm_Pub_PRINT_SELECT
            objSelect.ShowDialog()
            ' Repaints the form once the selection dialog has closed, before the print or export
            ' work starts.
            Me.Refresh()
            Application.DoEvents()
            ' Base name for PDF, Excel and e-mail: business premises and device from the fiscal
            ' settings joined by "_", then the report title and the period as
            ' dd.MM.yyyy-dd.MM.yyyy.
            Dim _FileInfo As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_frmPrintA4_MAIN_STRING_SER_ACTIVITY_LOG & " " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & "-" & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy")
            ' Only indexes 1 to 5 act; any other value leaves the method without output.
            Select Case objSelect.v_Selected_Index
                Case 1
                    Dim objFrmPrint_Pos As New frm_Pub_PRINT_POS(mod_CONFIGURATION.varConfig_PRINTER_POS, 0)
                    objFrmPrint_Pos.SetPrintObjectAndIndex(var_CurrentObj, Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG)
                    objFrmPrint_Pos.ShowDialog()
                Case 2
                    Dim objFrmPrint_A4 As New frm_Pub_PRINT_A4()
                    objFrmPrint_A4.StartPrint(var_CurrentObj, Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG)
                    objFrmPrint_A4.ShowDialog()
                Case 3
                    mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG, _FileInfo, var_CurrentObj)
                Case 4
                    ' The Excel export also gets the grid, unlike the PDF and e-mail paths.
                    mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG, _FileInfo, var_CurrentObj, UltraGrid_Main)
                Case 5
                    mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SERVIS_ACTIVITY_LOG, _FileInfo, var_CurrentObj)
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204021" & vbCrLf & ex.ToString)
            ' Errors are logged and the exception message is shown to the user.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    Public Sub StartOption_BRISANJE()
        Try
            ' Without an active row there is nothing to delete, so the method returns before
            ' asking.
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim frmAsk As New frm_Pub_MESSAGEBOX("Obrisati odabrani zapis povijesti aktivnosti?", Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            ' Any answer other than OK in the question box cancels the delete.
            If frmAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Repaints the form after the question box closes, before the database call.
            Me.Refresh()
            Application.DoEvents()
            ' Deletes only the record whose hidden ac_id_pk sits in the active row, converted to
            ' Integer by the shared helper.
            mod_CONFIGURATION.var_DatabaseObject.DBase_Servis_Delete_ACTIVITY_LOG(mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("ac_id_pk").Value))
            ' Re-reads the same period so the deleted record leaves the grid and the count drops
            ' by one.
            RefreshData()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204022" & vbCrLf & ex.ToString)
            ' The message shown comes from mod_public_Get_DBase_ErrorMessage, which gets the full
            ' exception text rather than ex.Message.
            Dim frmMsg As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frmMsg.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Brise sve zapise prikazanog perioda (pozadinski posao BRISI_ACTIVITY_LOG).
    ''' </summary>
    Public Sub StartOption_BRISANJE_PERIODA()
        Try
            ' Both dates come from var_CurrentObj, so there is no period to delete before SetData.
            If var_CurrentObj Is Nothing Then Exit Sub
            ' The question names the exact period, the same start and end dates that are then
            ' handed to the background job.
            Dim frmAsk As New frm_Pub_MESSAGEBOX("Obrisati sve zapise povijesti aktivnosti od " & var_CurrentObj.Selected_Day_Start.ToString("dd.MM.yyyy") & " do " & var_CurrentObj.Selected_Day_End.ToString("dd.MM.yyyy") & "?", Enum_MessageBox.MSG_QUESTION)
            frmAsk.ShowDialog()
            If frmAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.Refresh()
            Application.DoEvents()

            ' The deletion runs inside the wait form, which gets the action and the period start
            ' and end as its two arguments; ShowDialog returns when the job has ended.
            Dim frm0 As New frm_Pub_WAIT_BW_MAIN
            frm0.enum_IndexDBAction = mod_CONSTANTS.Enum_DB_Wait.BRISI_ACTIVITY_LOG
            frm0.ArgumentObj_1 = var_CurrentObj.Selected_Day_Start
            frm0.ArgumentObj_2 = var_CurrentObj.Selected_Day_End
            frm0.ShowDialog()
            Me.Refresh()
            Application.DoEvents()

            ' Abort marks a failed job; its error text is read from m_bw_ErrMess and shown.
            If frm0.DialogResult = Windows.Forms.DialogResult.Abort Then
                Dim frmMsg As New frm_Pub_MESSAGEBOX(frm0.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                frmMsg.ShowDialog()
            End If
            ' The list is re-read whatever the outcome, so the grid shows what is left in the
            ' period.
            RefreshData()
        Catch ex As Exception
            ' Exceptions in this method are only logged; no message box is shown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("71204023" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
