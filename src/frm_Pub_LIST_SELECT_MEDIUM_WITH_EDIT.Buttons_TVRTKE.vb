' Button handlers of a list-selection dialog that show, edit, delete and pick records of one of
' several kinds, chosen by the form's enum_FormSelectMediumEditData. The edit, delete and detail
' buttons branch on that kind to a StartOption routine for it, while OK stores the grid's active
' row in sel_Row and closes the dialog. The company (TVRTKE) routines given here copy the active
' UltraGrid_Main row into a cls_osn_TVRTKA_Item and open frm_Osnovno_TVRTKE_Item in new, edit or
' read-only mode. On OK they write the returned object into the grid or its bound view
' Var_Current_DView, and deletion goes through var_DatabaseObject before the grid row is removed.
' Every routine catches its own exceptions and logs them with its own numeric tag, and the company
' routines also show an error box first.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Partial Public Class frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
    Inherits System.Windows.Forms.Form

    '---------- EDIT BEGIN ------------------------------------------------------

#Region "OPTION EDIT - BEGIN"

    ''' <summary>
    ''' Branches on the list kind the form was opened for, and each of the six listed kinds has its
    ''' own edit routine. A kind not listed in the Select Case falls through, so the click does
    ''' nothing.
    ''' </summary>
    Private Sub UltraButton_IZMJENA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_IZMJENA.Click
        Try
            Select Case enum_FormSelectMediumEditData
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                    Call StartOption_TVRTKE_IZMJENA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                    Call StartOption_DOBAVLJACI_IZMJENA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                    Call StartOption_MJESTA_OTPREME_IZMJENA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                    Call StartOption_ARTIKLI_IZMJENA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    Call StartOption_GRUPA_ARTIKALA_IZMJENA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                    Call StartOption_NARUCITELJI_IZMJENA()
            End Select

        Catch ex As Exception
            ' The numeric prefix differs in each handler of this file, so a log entry can be
            ' matched to the routine that wrote it.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087022" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- EDIT END ------------------------------------------------------


    '---------- DELETE BEGIN ------------------------------------------------------

#Region "OPTION DELETE - BEGIN"

    ''' <summary>
    ''' Uses the same branching as the edit button, but calls the delete routine for each kind. For
    ''' companies, the routine asks for confirmation before anything is removed.
    ''' </summary>
    Private Sub UltraButton_BRISI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_BRISI.Click
        Try
            Select Case enum_FormSelectMediumEditData
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                    Call StartOption_TVRTKE_BRISANJE()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                    Call StartOption_DOBAVLJACI_BRISANJE()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.MJESTA_OTPREME
                    Call StartOption_MJESTA_OTPREME_BRISANJE()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                    Call StartOption_ARTIKLI_BRISANJE()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.GRUPE_ARTIKALA
                    Call StartOption_GRUPA_ARTIKALA_BRISANJE()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                    Call StartOption_NARUCITELJI_BRISANJE()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087023" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- DELETE END ------------------------------------------------------


    '---------- OPTION SHOW DETAIL BEGIN ------------------------------------------------------

#Region "OPTION SHOW DETAIL - BEGIN"


    ''' <summary>
    ''' Only four kinds have a detail view here. For MJESTA_OTPREME and GRUPE_ARTIKALA no Case
    ''' matches, so the button has no effect.
    ''' </summary>
    Private Sub UltraButton_DETALJI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_DETALJI.Click
        Try
            Select Case enum_FormSelectMediumEditData
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.TVRTKE
                    Call StartOption_TVRTKE_PREGLED_PODATAKA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.DOBAVLJACI
                    Call StartOption_DOBAVLJACI_PREGLED_PODATAKA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.ARTIKLI
                    Call StartOption_ARTIKLI_PREGLED_PODATAKA()
                Case mod_CONSTANTS.Enum_SelectListMediumEdit.NARUCITELJI
                    Call StartOption_NARUCITELJI_PREGLED_PODATAKA()
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087024" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- OPTION SHOW DETAIL END ------------------------------------------------------


    '---------- OPTION OK BEGIN ------------------------------------------------------

#Region "OPTION OK - BEGIN"

    ''' <summary>
    ''' With no active row the click is ignored and the dialog stays open. sel_Row is set only on
    ''' this path, so a caller should read it only after the dialog returns OK.
    ''' </summary>
    Private Sub UltraButton_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                sel_Row = UltraGrid_Main.ActiveRow
                ' Setting DialogResult on a form shown with ShowDialog closes it and returns this
                ' value to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087025" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- OPTION OK END ------------------------------------------------------


    '---------- OPTION CANCEL BEGIN ------------------------------------------------------

#Region "OPTION CANCEL - BEGIN"

    Private Sub UltraButton_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Cancel leaves sel_Row as it was, so the caller must not treat it as a new choice.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087026" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- OPTION CANCEL END ------------------------------------------------------

    '---------- OPTION UNESI NOVOG IZ GIRD-a TVRTKE BEGIN ------------------------------------------------------

#Region "OPTION UNESI NOVOG IZ GIRD-a TVRTKE - BEGIN"

    ''' <summary>
    ''' Opens the company item form in VIEW_NEW mode with no object. Only when that form returns OK
    ''' is the company it produced (VarCurrentCompany) added as a row of the bound view. A cancelled
    ''' dialog changes nothing.
    ''' </summary>
    Public Sub StartOption_TVRTKE_UNOS()
        Try
            Dim Form_Message As frm_Osnovno_TVRTKE_Item = New frm_Osnovno_TVRTKE_Item()
            Form_Message.DisplayData(Nothing, mod_CONSTANTS.Enum_DialogMode.VIEW_NEW)
            Form_Message.ShowDialog()
            If Form_Message.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim var_New_TVRTKA As cls_osn_TVRTKA_Item = Form_Message.VarCurrentCompany
                ' AddNew on the DataView creates a pending row, which joins the underlying table
                ' only when EndEdit is called. That is why every column is filled before the
                ' commit.
                Dim view_New_Object As DataRowView = Var_Current_DView.AddNew
                ' The key comes from the object the dialog returned, so the later row lookup
                ' depends on the item form having set ID.
                view_New_Object.Item("tv_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(var_New_TVRTKA.ID)
                view_New_Object.Item("tv_ime") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Naziv)
                view_New_Object.Item("tv_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Adresa)
                view_New_Object.Item("tv_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Mjesto)
                view_New_Object.Item("tv_maticni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.MB)
                view_New_Object.Item("tv_oib") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.OIB)
                view_New_Object.Item("tv_porezni_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.PorezniBroj)
                view_New_Object.Item("tv_iban") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.IBAN)
                view_New_Object.Item("tv_tel") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Tel)
                view_New_Object.Item("tv_adresa_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Adresa_Broj)
                view_New_Object.Item("tv_email") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.EMail)
                view_New_Object.Item("tv_kontakt_osoba") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.KontaktOsoba)
                view_New_Object.Item("tv_mjesto_postanski_broj") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Mjesto_PostanskiBroj)
                view_New_Object.Item("tv_sifra") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Sifra)
                view_New_Object.Item("tv_state") = mod_convert_data_APP_To_DB_Get_INTEGER(var_New_TVRTKA.Drzava)
                ' Payment delay and the stop flag are assigned as they are, without the APP_To_DB
                ' conversion helpers that the other columns go through.
                view_New_Object.Item("tv_odgoda_placanja") = var_New_TVRTKA.BrDanaOdgode
                view_New_Object.Item("tv_stop_tvrtka") = var_New_TVRTKA.StopLista
                view_New_Object.Item("tv_note") = mod_convert_data_APP_To_DB_Get_TEXT(var_New_TVRTKA.Zabiljeska)
                ' Commits the pending row so that the grid shows it and mod_ultra_grid_SelectRow
                ' can find it by tv_id_pk.
                view_New_Object.EndEdit()
                ' Makes the new row active by matching its id, then refreshes the header text so
                ' it reflects the added row.
                Call mod_ultra_grid_SelectRow(UltraGrid_Main, "tv_id_pk", var_New_TVRTKA.ID)
                Call DisplayGridHeaderText()
            End If
        Catch ex As Exception
            ' The user sees the message derived from the exception text before the full exception
            ' is written to the log.
            Dim ErrorMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim message As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ErrorMessage, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            message.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087031" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '---------- OPTION UNESI NOVOG IZ GIRD-a TVRTKE END ------------------------------------------------------

    '---------- OPTION EDITIRAJ TVRTKE BEGIN ------------------------------------------------------

#Region "OPTION EDITIRAJ TVRTKE - BEGIN"

    ''' <summary>
    ''' Edits the active company. The row's cells are converted into a cls_osn_TVRTKA_Item, shown in
    ''' VIEW_EDIT mode, and on OK every column of the same grid row is overwritten from the returned
    ''' object. Nothing happens when no row is active.
    ''' </summary>
    Public Sub StartOption_TVRTKE_IZMJENA()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim Grid_Row As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                Dim Var_Company As cls_osn_TVRTKA_Item = New cls_osn_TVRTKA_Item()
                Var_Company.ID = mod_convert_data_DB_To_APP_Get_INTEGER(Grid_Row.Cells("tv_id_pk").Value())
                Var_Company.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_ime").Value())
                Var_Company.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_adresa").Value())
                Var_Company.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_mjesto").Value())
                Var_Company.MB = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_maticni_broj").Value())
                Var_Company.OIB = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_oib").Value())
                Var_Company.PorezniBroj = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_porezni_broj").Value())
                Var_Company.IBAN = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_iban").Value())
                Var_Company.Tel = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_tel").Value())
                Var_Company.Adresa_Broj = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_adresa_broj").Value())
                Var_Company.EMail = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_email").Value())
                Var_Company.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_kontakt_osoba").Value())
                Var_Company.Drzava = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_state").Value())
                Var_Company.Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_mjesto_postanski_broj").Value())
                Var_Company.Sifra = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_sifra").Value())
                ' Payment delay is read as a double and the stop flag as a boolean. The other
                ' fields go through the text or integer converters.
                Var_Company.BrDanaOdgode = mod_convert_data_DB_To_APP_Get_DOUBLE(Grid_Row.Cells("tv_odgoda_placanja").Value())
                Var_Company.StopLista = mod_convert_data_DB_To_APP_Get_BOOLEAN(Grid_Row.Cells("tv_stop_tvrtka").Value())
                Var_Company.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_note").Value())

                ' A new item form is created for each edit, so no state carries over from an
                ' earlier dialog.
                Dim Form_Item As frm_Osnovno_TVRTKE_Item = New frm_Osnovno_TVRTKE_Item()
                '  Prenosi se odabrana VIEW MODE forme - EDIT
                Call Form_Item.DisplayData(Var_Company, mod_CONSTANTS.Enum_DialogMode.VIEW_EDIT)
                Form_Item.ShowDialog()
                ' If the dialog is cancelled, the grid row keeps its original values.
                If Form_Item.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim CurrentEditedObject As cls_osn_TVRTKA_Item = Form_Item.VarCurrentCompany
                    ' The key column is also rewritten from the returned object, so the row keeps
                    ' whatever ID the item form hands back.
                    Grid_Row.Cells("tv_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(CurrentEditedObject.ID)
                    Grid_Row.Cells("tv_ime").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Naziv)
                    Grid_Row.Cells("tv_adresa").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Adresa)
                    Grid_Row.Cells("tv_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Mjesto)
                    Grid_Row.Cells("tv_maticni_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.MB)
                    Grid_Row.Cells("tv_oib").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.OIB)
                    Grid_Row.Cells("tv_porezni_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.PorezniBroj)
                    Grid_Row.Cells("tv_iban").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.IBAN)
                    Grid_Row.Cells("tv_tel").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Tel)
                    Grid_Row.Cells("tv_adresa_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Adresa_Broj)
                    Grid_Row.Cells("tv_email").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.EMail)
                    Grid_Row.Cells("tv_kontakt_osoba").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.KontaktOsoba)
                    Grid_Row.Cells("tv_state").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Drzava)
                    Grid_Row.Cells("tv_mjesto_postanski_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Mjesto_PostanskiBroj)
                    Grid_Row.Cells("tv_sifra").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Sifra)
                    Grid_Row.Cells("tv_odgoda_placanja").Value = CurrentEditedObject.BrDanaOdgode
                    Grid_Row.Cells("tv_stop_tvrtka").Value = CurrentEditedObject.StopLista
                    Grid_Row.Cells("tv_note").Value = mod_convert_data_APP_To_DB_Get_TEXT(CurrentEditedObject.Zabiljeska)
                    ' UpdateData pushes the cell changes from the grid into its bound data source.
                    ' Without it the new values could stay only in the grid's pending edits.
                    UltraGrid_Main.UpdateData()
                    ' The row is found again by id rather than by position, because the grid's
                    ' sort or filter may have moved it after the change.
                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, "tv_id_pk", CurrentEditedObject.ID)
                    ' Scrolls the edited row into the first row scroll region so the user can see
                    ' the result.
                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(Grid_Row)
                End If
            End If
        Catch ex As Exception
            Dim ErrorMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim message As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ErrorMessage, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            message.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087032" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- OPTION EDIT TVRTKE END ------------------------------------------------------

    '---------- OPTION BRISANJE TVRTKE BEGIN ------------------------------------------------------

#Region "OPTION BRISANJE TVRTKE - BEGIN"

    ''' <summary>
    ''' Deletes the active company after the user confirms in a question box. The database record is
    ''' removed first, then the grid row. The selection then moves to the row that now holds the
    ''' deleted row's position.
    ''' </summary>
    Public Sub StartOption_TVRTKE_BRISANJE()
        Try
            ' Provjerava se da li je slog odabran
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                ' Postavlja se slog koji se brise -
                Dim Grid_Row As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                ' The id and the row index are both read before the confirmation and the deletion,
                ' because afterwards the deleted row can no longer supply them.
                Dim CurrentID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Grid_Row.Cells("tv_id_pk").Value())
                Dim var_selIndex As Integer = UltraGrid_Main.ActiveRow.Index
                ' Poziva se form za potvrdu brisanja sloga -
                Dim message As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(str_frm_SelListMediumEdit_AskDelete, mod_CONSTANTS.Enum_MessageBox.MSG_QUESTION)
                ' The answer is read from message.DialogResult after the modal box closes. Any
                ' result other than OK leaves both the database and the grid untouched.
                message.ShowDialog()
                ' In case da je potvrdeno brisanje sloga - 
                If message.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The database delete runs before the grid row is removed. If it throws,
                    ' control jumps to the Catch and the row stays visible, so the grid does not
                    ' lose a record that still exists.
                    Call var_DatabaseObject.DBase_Delete_TVRTKE(CurrentID)
                    ' Passing False removes the row without the grid's own delete prompt, since
                    ' the question box has already asked.
                    Grid_Row.Delete(False)
                    ' Reselects by the old index, so the row that moved up fills the place. For
                    ' example, deleting the row at index 3 of ten makes the former index 4 row,
                    ' now at 3, active.
                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, var_selIndex)
                    ' The header text is refreshed after removal so it matches the reduced row
                    ' set.
                    Call DisplayGridHeaderText()
                End If
            End If
        Catch ex As Exception
            Dim ErrorMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim message As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ErrorMessage, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            message.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087033" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- OPTION BRISANJE TVRTKE END -------------------------------------------------------

    '-------- OPTION POGLEDAJ PODATKE TVRTKE BEGIN -------------------------------------------------------

#Region "OPTION POGLEDAJ PODATKE TVRTKE - BEGIN"

    ''' <summary>
    ''' Shows the active company in VIEW_READONLY mode. It builds the object from the grid row
    ''' exactly as the edit routine does, but ignores the dialog result and writes nothing back.
    ''' </summary>
    Public Sub StartOption_TVRTKE_PREGLED_PODATAKA()
        Try
            If UltraGrid_Main.ActiveRow IsNot Nothing Then
                Dim Grid_Row As Infragistics.Win.UltraWinGrid.UltraGridRow = UltraGrid_Main.ActiveRow
                Dim Var_Company As cls_osn_TVRTKA_Item = New cls_osn_TVRTKA_Item()
                Var_Company.ID = mod_convert_data_DB_To_APP_Get_INTEGER(Grid_Row.Cells("tv_id_pk").Value())
                Var_Company.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_ime").Value())
                Var_Company.Adresa = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_adresa").Value())
                Var_Company.Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_mjesto").Value())
                Var_Company.MB = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_maticni_broj").Value())
                Var_Company.OIB = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_oib").Value())
                Var_Company.PorezniBroj = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_porezni_broj").Value())
                Var_Company.IBAN = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_iban").Value())
                Var_Company.Tel = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_tel").Value())
                Var_Company.Adresa_Broj = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_adresa_broj").Value())
                Var_Company.EMail = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_email").Value())
                Var_Company.KontaktOsoba = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_kontakt_osoba").Value())
                Var_Company.Drzava = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_state").Value())
                Var_Company.Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_mjesto_postanski_broj").Value())
                Var_Company.Sifra = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_sifra").Value())
                Var_Company.BrDanaOdgode = mod_convert_data_DB_To_APP_Get_DOUBLE(Grid_Row.Cells("tv_odgoda_placanja").Value())
                Var_Company.StopLista = mod_convert_data_DB_To_APP_Get_BOOLEAN(Grid_Row.Cells("tv_stop_tvrtka").Value())
                Var_Company.Zabiljeska = mod_convert_data_DB_To_APP_Get_TEXT(Grid_Row.Cells("tv_note").Value())

                Dim Form_Item As frm_Osnovno_TVRTKE_Item = New frm_Osnovno_TVRTKE_Item()
                ' Because the mode is read-only and the result is never checked, this path leaves
                ' the grid and the database unchanged.
                Call Form_Item.DisplayData(Var_Company, mod_CONSTANTS.Enum_DialogMode.VIEW_READONLY)
                Form_Item.ShowDialog()
            End If
        Catch ex As Exception
            ' Same error path as the other company routines: the derived message is shown first,
            ' then the full exception is logged under this routine's own tag.
            Dim ErrorMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim message As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ErrorMessage, mod_CONSTANTS.Enum_MessageBox.MSG_ERROR)
            message.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("61087034" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

    '-------- OPTION POGLEDAJ PODATKE TVRTKE END ------------------------------------------------------

End Class
