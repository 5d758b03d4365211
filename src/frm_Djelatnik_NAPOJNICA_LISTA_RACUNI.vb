''' <summary>
''' Napojnice na racunima radnog dana (blagajna: opcija NAPOJNICE; kontrolni centar: izdavanje napojnica).
''' Djelatnik odabire racun, upisuje iznos i nacin placanja napojnice; napojnica se fiskalizira
''' (NapojnicaZahtjev) i zapisuje uz racun (Djelatnik_Update_RACUN_FISKAL_NAPOJNICA). Na racun se
''' napojnica upisuje jednom.
''' </summary>
Public Class frm_Djelatnik_NAPOJNICA_LISTA_RACUNI

    ''' <summary>
    ''' CurObj is the list supplied by SetData. The grid is bound to its DataView, so values written
    ''' into grid cells change CurObj's table, and Display_TOTALI recalculates the totals from it.
    ''' </summary>
    Private CurObj As cls_preg_Racuni_NAPOJNICE_List

    Sub New()
        Try
            ' There calls the Windows Form Designer required by (Me) Form
            Me.InitializeComponent()
            ' Unlike the article list, styling and the touch/PC layout are applied in the
            ' constructor, so callers do not call Display_GUI.
            Me.Display_GUI()
            Me.lbl_totali.Text = ""
        Catch ex As Exception
            mod_log_ErrorFileWrite("885000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_NAPOJNICA_LISTA_RACUNI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    Call StartOption_UNOS_NAPOJNICE()
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("885001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal in_Obj As cls_preg_Racuni_NAPOJNICE_List)
        Try
            CurObj = in_Obj
            ' The sort is set on the caller's own DataView, so the newest receipt comes first both
            ' here and wherever else that view is used.
            CurObj.ListaRacuna_DView.Sort = "rz_vrijeme DESC"
            UltraGrid_Main.DataSource = CurObj.ListaRacuna_DView
            ' The totals and count are shown before the first row is selected, so they are correct
            ' from the first paint.
            Call Display_TOTALI()
            mod_ultra_grid_SelectRow_First(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("885002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ukupni iznos racuna i napojnica u listi prikazuje se kad je ukljucen u postavkama napojnica.
    ''' </summary>
    Private Sub Display_TOTALI()
        ' The totals are recalculated on every call because a new tip changes the tip total.
        CurObj.Recalculate_TOTAL()
        UltraGrid_Main.Text = str_frm_SelListMedium_BROJ_STAVCI_U_LISTI & " " & CurObj.ListaRacuna_DView.Count
        If varConfig_RAD_NAPOJNICE.var_CONFIG_LISTA_NAPOJNICA_DJELATNIK_DIO_TOTAL Then
            ' The "####,##0.00" format uses the current culture's separators and always two
            ' decimals. For example, 1234.5 becomes 1,234.50 with a comma separator, or 1.234,50
            ' under Croatian settings.
            lbl_totali.Text = "računi " & CurObj.TOT_Total_RACUNI.ToString("####,##0.00") & "    napojnice " & CurObj.TOT_Total_NAPOJNICE.ToString("####,##0.00")
        Else
            lbl_totali.Text = ""
        End If
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_totali)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' As in the article list, any program type other than PC gets the touch buttons, while
            ' PC gets the F-key label and a grid that fills the form.
            Dim IsTouch As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            If IsTouch = False Then Me.UltraGrid_Main.Dock = DockStyle.Fill
            Me.UltraButton_OK.Visible = IsTouch
            Me.UltraButton_Cancel.Visible = IsTouch
            Me.UltraButton_page_up.Visible = IsTouch
            Me.UltraButton_up.Visible = IsTouch
            Me.UltraButton_down.Visible = IsTouch
            Me.UltraButton_page_down.Visible = IsTouch
            Me.lab_F_options.Visible = Not IsTouch
        Catch ex As Exception
            mod_log_ErrorFileWrite("885003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' "HH:mm" shows only the time of issue, since the list covers one working day.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_vrijeme", str_GridHeader_VRIJEME, "HH:mm", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_iznos", str_GridHeader_IZNOS, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_nap_iznos", str_GridHeader_NAP_IZNOS, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "NP_NAZIV_NAPOJNICA", str_GridHeader_NAP_PLACANJE, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
        Catch ex As Exception
            mod_log_ErrorFileWrite("885004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Napojnica na odabrani racun: iznos, nacin placanja (placanje racuna kad je zadano automatsko
    ''' placanje napojnice), fiskalizacija i zapis u bazu.
    ''' </summary>
    Public Sub StartOption_UNOS_NAPOJNICE()
        Try
            If UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub
            Dim SelRow As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow

            ' A receipt whose tip amount is not zero is refused, which keeps a single tip per
            ' receipt. The check reads the grid cell, which is updated below after each entry.
            If mod_convert_data_DB_To_APP_Get_DOUBLE(SelRow.Cells("rz_fis_nap_iznos").Value) <> 0 Then
                Dim MsgFrm As New frm_Pub_MESSAGEBOX_TIMER("Napojnica je već unesena na ovaj račun!", Enum_MessageBox.MSG_ERROR)
                MsgFrm.ShowDialog()
                Exit Sub
            End If

            Dim tmpIznos As Double = mod_Input_INSERT_DOUBLE(0, "Unesite iznos napojnice za račun " & mod_convert_data_DB_To_APP_Get_TEXT(SelRow.Cells("rz_broj_full").Value) & ".", False)
            If tmpIznos = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub
            ' The amount is rounded to two decimals before the zero check. So 0.004 rounds to 0.00
            ' and is rejected, just like a negative amount.
            tmpIznos = mod_public_ROUND_DOUBLE(tmpIznos, 2)
            If tmpIznos <= 0 Then Exit Sub

            ' The full receipt is loaded from the database by rz_id_pk instead of being built from
            ' grid cells. Fiscalization and the archive update work on this object.
            Dim RacunObj As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(mod_convert_data_DB_To_APP_Get_INTEGER(SelRow.Cells("rz_id_pk").Value))

            ' With automatic payment, the tip uses the receipt's own payment method. Otherwise the
            ' user picks a method, and cancelling or picking nothing leaves without writing
            ' anything.
            If varConfig_RAD_NAPOJNICE.var_CONFIG_NAPOJNICA_AUTO_PLACANJE Then
                RacunObj.Fisk_Nap_Placanje_ID = RacunObj.Racun_Placanje_ID
                RacunObj.Fisk_Nap_Placanje_Name = RacunObj.Racun_Placanje_Name
                RacunObj.Fisk_Nap_Placanje_MainCategory_ID = RacunObj.Racun_Placanje_MainCategory_ID
            Else
                Dim PlacanjaFrm As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA
                PlacanjaFrm.SetDataAndDisplay(var_DTable_NACINI_PLACANJA)
                PlacanjaFrm.ShowDialog()
                If PlacanjaFrm.DialogResult <> Windows.Forms.DialogResult.OK Or PlacanjaFrm.PaymentTypeRow Is Nothing Then Exit Sub
                RacunObj.Fisk_Nap_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(PlacanjaFrm.PaymentTypeRow.Cells("np_id_pk").Value)
                RacunObj.Fisk_Nap_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(PlacanjaFrm.PaymentTypeRow.Cells("np_name").Value)
                RacunObj.Fisk_Nap_Placanje_MainCategory_ID = mod_convert_data_DB_To_APP_Get_INTEGER(PlacanjaFrm.PaymentTypeRow.Cells("np_category_fk").Value)
            End If

            RacunObj.Fisk_Nap_Iznos = tmpIznos
            ' The short payment code is derived from the method's main category, not from the
            ' method itself.
            RacunObj.Fisk_Nap_np = modDjelatnik_Get_SYS_PLACANJE_NAME_SHORT_BY_ID(RacunObj.Fisk_Nap_Placanje_MainCategory_ID)
            RacunObj.Fisk_Nap_vrijeme_slanja = Now
            RacunObj.Fisk_Nap_NaknadnaDostava = False
            ' The tip starts as not fiscalized and not a late delivery. Only a fiscalization
            ' result can change that state.
            RacunObj.Fisk_Nap_Fiskalizirano = False

            ' Fiskalizacija napojnice zapisuje rezultat u bazu; bez nje (racun bez fiskalizacije, demo) napojnica
            ' se zapisuje ovdje.
            Dim tmpGreska As String = ""
            ' Fiscalization runs only when all three hold: the receipt was fiscalized as
            ' FISKALIZACIJA_1, fiscalization is enabled, and this is not a demo licence. In every
            ' other case the tip is written straight to the database.
            If RacunObj.Fisk_Type = Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1 And varConfig_FISKALIZACIJA.v_UseFiskalizacija And varConfig_LICENCE_WORK.var_ADD_DEMO = False Then
                Dim FormWaitFiskal As New frm_Pub_WAIT_FISKALIZACIJA_RACUNI(varConfig_FISKALIZACIJA.v_HostName, Nothing, Enum_WebService_Info.NAPOJNICA_SINGLE, RacunObj, varConfig_LICENCE_WORK.var_ADD_DEMO, var_DatabaseObject)
                FormWaitFiskal.ShowDialog()
                ' The wait form's result replaces the receipt only when one is returned. Otherwise
                ' the local object, still marked not fiscalized, feeds the grid update below.
                If FormWaitFiskal.var_ResultObject IsNot Nothing Then RacunObj = FormWaitFiskal.var_ResultObject
                tmpGreska = FormWaitFiskal.Var_ErrorDescription
            Else
                var_DatabaseObject.DBase_Djelatnik_Update_RACUN_FISKALIZACIJA_NAPOJNICE_ARCHIVE(RacunObj)
            End If

            'lista
            SelRow.Cells("rz_fis_nap_iznos").Value = RacunObj.Fisk_Nap_Iznos
            ' The payment name and fiscalized flag are written only if the list's table has those
            ' columns. The amount column is written without that check.
            If CurObj.ListaRacuna_DTable.Columns.Contains("NP_NAZIV_NAPOJNICA") Then SelRow.Cells("NP_NAZIV_NAPOJNICA").Value = RacunObj.Fisk_Nap_Placanje_Name
            If CurObj.ListaRacuna_DTable.Columns.Contains("rz_fis_nap_fiskalizirano") Then SelRow.Cells("rz_fis_nap_fiskalizirano").Value = RacunObj.Fisk_Nap_Fiskalizirano
            Call Display_TOTALI()
            ' The main form recounts unfiscalized receipts, since the tip just recorded may not
            ' have been fiscalized.
            memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

            ' The fiscalization error appears only after the list has been updated, so the tip
            ' shows in the grid even when sending it failed.
            If tmpGreska <> "" Then
                Dim ErrFrm As New frm_Pub_MESSAGEBOX_ERROR_FISKALIZACIJA(tmpGreska)
                ErrFrm.ShowDialog()
            End If
        Catch ex As Exception
            ' The exception text is shown to the user and also logged. Grid cells written before
            ' the failure keep their new values.
            Dim MsgFrm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MsgFrm.ShowDialog()
            mod_log_ErrorFileWrite("885005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Call StartOption_UNOS_NAPOJNICE()
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            Dim iBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, iBtn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("885006" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
