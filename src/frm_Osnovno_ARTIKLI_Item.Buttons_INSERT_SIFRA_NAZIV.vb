' Handles the button clicks of the article edit dialog: select and clear buttons, the save and
' cancel buttons, focus movement and the on-screen keyboard. One shared handler picks its action
' from the clicked button's Name. It either opens a lookup for a field or empties that field's
' text box and its hidden labels. The OK handler reads those same controls back into a
' cls_osn_ARTIKAL_Item, which it either updates or inserts depending on enum_FormMode. It then
' rewrites the article's barcode rows from BARCODE_dview and, only when Flag_TSgroup_Changed is
' set, its touch-screen group links from TScreenGroups_DView. The keyboard routines reuse one
' shared keyboard form: each calls SetData before ShowDialog and copies the text back only on OK.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

#Region "Control Button VIEW Routines"

    '***************************************************************
    ' Property:     UltraButton_REST_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_REST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Grupa_Artikala_Select.Click, UltraButton_Grupa_Artikala_Clear.Click, _
            UltraButton_Sifra_KPD_Select.Click, UltraButton_Sifra_KPD_Clear.Click, UltraButton_BarCode_Select.Click, UltraButton_BarCode_Clear.Click, _
            UltraButton_Grupa_PDV_Select.Click, UltraButton_Grupa_PDV_Clear.Click, UltraButton_artikal_aktivan_DA.Click, UltraButton_artikal_aktivan_NE.Click, _
            UltraButton_JMJ_Select.Click, UltraButton_TSGroup_Select.Click, UltraButton_kategorija_Select.Click, UltraButton_index_color_Select.Click, _
             UltraButton_index_color_Clear.Click, UltraButton_index_size_Select.Click, UltraButton_index_size_Clear.Click

        ' Any exception in this handler is only written to the error log under its numeric code,
        ' so a failed select or clear leaves the dialog open with no message.
        Try
            ' CType throws if the sender is not an UltraButton; that exception goes to the Catch
            ' below.
            Dim o_button_Clicked As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Dim button_Tag As String = o_button_Clicked.Name

            ' Despite its name, button_Tag holds the control's Name, so a button renamed in the
            ' designer silently stops matching any Case here.
            Select Case button_Tag

                ' Each Select case first puts focus on the field the lookup belongs to, then runs
                ' that field's StartOptions_SELECT_ routine.
                Case "UltraButton_kategorija_Select"
                    txt_kategorija.Select()
                    txt_kategorija.Focus()
                    '
                    Call StartOptions_SELECT_KATEGORIJA()
                    '
                Case "UltraButton_index_color_Select"
                    txt_index_color.Select()
                    txt_index_color.Focus()
                    '
                    Call StartOptions_SELECT_INDEX_COLOR()
                ' Clearing the colour resets the text box, both labels and the swatch. The
                ' swatch's BackColor goes back to the form's own colour so no old colour stays
                ' visible.
                Case "UltraButton_index_color_Clear"

                    txt_index_color.Select()
                    txt_index_color.Focus()
                    txt_index_color.Text = ""
                    lbl_index_color.Text = ""
                    lbl_index_color_nr.Text = ""
                    lbl_index_color_color.BackColor = Me.BackColor

                ' Size works like colour but has no swatch, so its Clear case resets only the text
                ' box and the two labels.
                Case "UltraButton_index_size_Select"
                    txt_index_size.Select()
                    txt_index_size.Focus()
                    '
                    Call StartOptions_SELECT_INDEX_SIZE()
                Case "UltraButton_index_size_Clear"

                    txt_index_size.Select()
                    txt_index_size.Focus()
                    txt_index_size.Text = ""
                    lbl_index_size.Text = ""
                    lbl_index_size_nr.Text = ""

                Case "UltraButton_Grupa_Artikala_Select"
                    txt_articleGroup.Select()
                    txt_articleGroup.Focus()
                    '
                    Call StartOptions_SELECT_GRUPA_ARTIKALA()

                ' Clearing the group also empties lbl_articleGroup_ID, which OK later converts
                ' into grupa_id.
                Case "UltraButton_Grupa_Artikala_Clear"
                    txt_articleGroup.Select()
                    txt_articleGroup.Focus()
                    lbl_articleGroup.Text = ""
                    txt_articleGroup.Text = ""
                    lbl_articleGroup_ID.Text = ""

                Case "UltraButton_Sifra_KPD_Select"
                    txt_sifra_kpd.Select()
                    txt_sifra_kpd.Focus()
                    '
                    Call StartOptions_SELECT_SIFRA_KPD()

                Case "UltraButton_Sifra_KPD_Clear"
                    txt_sifra_kpd.Select()
                    txt_sifra_kpd.Focus()
                    txt_sifra_kpd.Text = ""

                ' The barcode buttons move no focus here; all their work happens in the called
                ' routines.
                Case "UltraButton_BarCode_Select"
                    '
                    Call StartOptions_SELECT_BARCODE()

                Case "UltraButton_BarCode_Clear"
                    '
                    Call StartOptions_CLEAR_BARCODE()

                Case "UltraButton_Grupa_PDV_Select"
                    txt_PDV.Select()
                    txt_PDV.Focus()
                    '
                    Call StartOptions_SELECT_GRUPA_PDV()

                ' The VAT clear sets the percentage label to "0" rather than empty. That way the
                ' price recalculation called next, and the conversion in OK, work with a zero
                ' rate.
                Case "UltraButton_Grupa_PDV_Clear"
                    txt_PDV.Select()
                    txt_PDV.Focus()
                    txt_PDV.Text = ""
                    lbl_PDV.Text = ""
                    lbl_PDV_ID.Text = ""
                    lbl_PDV_postotak.Text = "0"
                    lbl_PDV_type.Text = ""
                    '
                    Call Calculate_And_Display_VPC_IZ_MPC()

                    '
                Case "UltraButton_artikal_aktivan_DA"
                    ' The active state is kept as the text str_D or str_N. OK treats only an exact
                    ' str_D as active and anything else as inactive.
                    txt_artikal_aktivan.Select()
                    txt_artikal_aktivan.Focus()
                    txt_artikal_aktivan.Text = str_D

                Case "UltraButton_artikal_aktivan_NE"
                    txt_artikal_aktivan.Select()
                    txt_artikal_aktivan.Focus()
                    txt_artikal_aktivan.Text = str_N

                Case "UltraButton_JMJ_Select"
                    txt_jmj.Select()
                    txt_jmj.Focus()
                    '
                    Call StartOptions_SELECT_JMJ()

                Case "UltraButton_TSGroup_Select"
                    '
                    Call StartOptions_SELECT_TOUCH_SCREEN_GROUPS()

            End Select
        Catch ex As Exception
            ' The numeric prefix tells which handler wrote the log entry; each handler in this
            ' file uses a different code.
            Call mod_log_ErrorFileWrite("623434023" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_REST_Click
    '***************************************************************

#End Region

#Region "Standard EXIT buttons routines"

    '
    '***************************************************************
    ' Property:     UltraButton_OK_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        '
        Try
            ' Moving focus one control forward and then back makes the field being edited lose
            ' focus and regain it. Its leave handlers then run before its text is read below.
            ' DoEvents lets any messages queued by that focus change be processed first.
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            Application.DoEvents()
            '
            'Perform Validation checking
            Dim str_VALIDATION_MESSAGE As String = CheckInsertedValues
            '
            If str_VALIDATION_MESSAGE <> "" Then
                '
                Dim frm_error_message As New frm_Pub_MESSAGEBOX(str_VALIDATION_MESSAGE, Enum_MessageBox.MSG_ERROR)
                ' On a validation message the handler exits, so nothing is saved and the dialog
                ' stays open for correction.
                frm_error_message.ShowDialog()
                Exit Sub
                '
            End If
            '
            Dim osnARTIKAL As New cls_osn_ARTIKAL_Item
            '
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then osnARTIKAL.id = varCurrentArticle.id
            'The object can be empty if we insert new record
            If enum_FormMode = Enum_DialogMode.VIEW_NEW Then osnARTIKAL.id = -1
            '
            '
            osnARTIKAL.sifra = txt_sifra.Text.Trim
            ' Each text value is trimmed before storing, except pdv_naziv, which keeps
            ' txt_PDV.Text as typed.
            osnARTIKAL.sifra_KPD = txt_sifra_kpd.Text.Trim
            osnARTIKAL.barcode = txt_barcode.Text.Trim
            osnARTIKAL.jmj = txt_jmj.Text.Trim
            osnARTIKAL.naziv = txt_name.Text.Trim
            ' The category, VAT and group IDs come from labels that the lookups fill; they are not
            ' typed by the user.
            osnARTIKAL.Kategorija_ID = mod_convert_data_STRING_To_INTEGER(lbl_kategorija_ID.Text.Trim)
            osnARTIKAL.Kategorija_Name = txt_kategorija.Text.Trim
            '
            osnARTIKAL.pdv_id = mod_convert_data_STRING_To_INTEGER(lbl_PDV_ID.Text.Trim)
            osnARTIKAL.pdv_naziv = txt_PDV.Text
            '
            osnARTIKAL.sifra_KPD = txt_sifra_kpd.Text.Trim
            ' After a VAT clear these labels hold "0" and "", so the article is saved with a zero
            ' percentage and whatever the converter returns for an empty type.
            osnARTIKAL.pdv_postotak = mod_convert_data_STRING_To_DOUBLE(lbl_PDV_postotak.Text)
            osnARTIKAL.pdv_type = mod_convert_data_STRING_To_INTEGER(lbl_PDV_type.Text)

            osnARTIKAL.cijena_vpc = mod_convert_data_STRING_To_DOUBLE(txt_price_vpc.Text.Trim)
            osnARTIKAL.cijena_mpc_1 = mod_convert_data_STRING_To_DOUBLE(txt_price_mpc.Text.Trim)
            osnARTIKAL.cijena_mpc_2 = mod_convert_data_STRING_To_DOUBLE(txt_price_2_mpc.Text.Trim)
            osnARTIKAL.cijena_mpc_3 = mod_convert_data_STRING_To_DOUBLE(txt_price_3_mpc.Text.Trim)
            osnARTIKAL.min_kol_skladiste = mod_convert_data_STRING_To_DOUBLE(txt_min_kol_skladiste.Text.Trim)
            ' kalo is parsed as a Double and then passed through CInt, which rounds halves to the
            ' even number: "2.5" gives 2 and "3.5" gives 4. A value outside the Integer range
            ' throws and ends up in the outer Catch.
            osnARTIKAL.kalo = CInt(mod_convert_data_STRING_To_DOUBLE(txt_kalo.Text.Trim))
            osnARTIKAL.grupa_id = mod_convert_data_STRING_To_INTEGER(lbl_articleGroup_ID.Text.Trim)
            osnARTIKAL.grupa_naziv = txt_articleGroup.Text.Trim

            osnARTIKAL.povratna_naknada = mod_convert_data_STRING_To_DOUBLE(txt_povratna_naknada.Text.Trim)
            osnARTIKAL.opis = txt_opis.Text.Trim
            ' The comparison is exact and case-sensitive, so any other text saves the article as
            ' inactive.
            If txt_artikal_aktivan.Text = str_D Then
                osnARTIKAL.active = True
            Else
                osnARTIKAL.active = False
            End If
            '
            '
            Try
                ' An empty colour label stores -1 for no colour. The empty case is tested first
                ' because CInt("") would throw. Non-numeric text such as "x" also throws and is
                ' caught, again storing -1.
                If lbl_index_color_nr.Text = "" Then
                    osnARTIKAL.index_color = -1
                Else
                    osnARTIKAL.index_color = CInt(lbl_index_color_nr.Text)
                End If
            Catch ex As Exception
                osnARTIKAL.index_color = -1
            End Try
            Try
                ' Size uses the project's integer converter instead of CInt; it has the same empty
                ' check and the same -1 fallback on an exception.
                If lbl_index_size_nr.Text = "" Then
                    osnARTIKAL.index_size = -1
                Else
                    osnARTIKAL.index_size = mod_convert_data_STRING_To_INTEGER(lbl_index_size_nr.Text)
                End If
            Catch ex As Exception
                osnARTIKAL.index_size = -1
            End Try

            '
            'CHECK IF ALL BARCODES ARE CORRECT
            str_VALIDATION_MESSAGE = Is_All_BARCODES_Inserted_OK()
            ' The barcode check runs before any database call, so a rejected barcode list leaves
            ' the stored article untouched.
            If str_VALIDATION_MESSAGE <> "" Then
                Dim frm_error_message As New frm_Pub_MESSAGEBOX(str_VALIDATION_MESSAGE, Enum_MessageBox.MSG_ERROR)
                frm_error_message.ShowDialog()
                Exit Sub
            End If

            ' A retail price of 0 is saved as -1. For example, an empty second price that converts
            ' to 0 goes to the database as -1.
            If osnARTIKAL.cijena_mpc_1 = 0 Then osnARTIKAL.cijena_mpc_1 = -1
            If osnARTIKAL.cijena_mpc_2 = 0 Then osnARTIKAL.cijena_mpc_2 = -1
            If osnARTIKAL.cijena_mpc_3 = 0 Then osnARTIKAL.cijena_mpc_3 = -1

            'In edit mode the barcodes are deleted first and then inserted again with the data from this dialog
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                '
                'UPDATE MAIN ARTIKAL DATA
                osnARTIKAL = var_DatabaseObject.DBase_Update_ARTIKLI(osnARTIKAL)
                '
                'ARTIKLI BARKODOVI
                Call var_DatabaseObject.DBase_Delete_ARTIKLI_BAR_KODOVI_LISTA(osnARTIKAL.id)
                '
                'ARTIKLI BARKODOVI
                Dim str_ARTIKAL_BARKOD As String
                ' In edit mode the article's barcode rows are deleted first. Then each row of
                ' BARCODE_dview is inserted again, as the view currently presents them, using the
                ' id of the object returned by the update.
                For Each dr As DataRowView In BARCODE_dview
                    str_ARTIKAL_BARKOD = mod_convert_data_DB_To_APP_Get_TEXT(dr("arbk_ar_barcode"))
                    Call var_DatabaseObject.DBase_Insert_ARTIKLI_BAR_KOD(osnARTIKAL.id, str_ARTIKAL_BARKOD)
                Next
                '
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then

                ' The insert returns the saved article. Its id, not the -1 set above, is the one
                ' used for the barcode rows and the touch-screen links that follow.
                osnARTIKAL = var_DatabaseObject.DBase_Insert_ARTIKLI(osnARTIKAL)
                '
                'ARTIKLI BARKODOVI
                Dim str_ARTIKAL_BARKOD As String
                For Each dr As DataRowView In BARCODE_dview
                    str_ARTIKAL_BARKOD = mod_convert_data_DB_To_APP_Get_TEXT(dr("arbk_ar_barcode"))
                    Call var_DatabaseObject.DBase_Insert_ARTIKLI_BAR_KOD(osnARTIKAL.id, str_ARTIKAL_BARKOD)
                Next
            End If
            '
            '
            'Touch Screen grupe
            If Flag_TSgroup_Changed = True Then
                ' Touch-screen links are rewritten only when Flag_TSgroup_Changed is set: all
                ' links for the article are deleted, then one link is inserted per row of
                ' TScreenGroups_DView.
                Dim istCount As Integer
                ' A single item object is reused for every row, and only its ID changes between
                ' inserts.
                Dim osnGRUPA_TS_item As New cls_osn_GRUPA_TOUCH_SCREEN_Item

                Dim o_DETALJI As Boolean
                ' The Boolean results of the delete and insert calls are assigned to o_DETALJI but
                ' never checked.
                o_DETALJI = var_DatabaseObject.DBase_Delete_TOUCH_SCREEN_GRUPA_BY_ARTIKAL_ID(osnARTIKAL.id)

                For istCount = 0 To TScreenGroups_DView.Count - 1

                    osnGRUPA_TS_item.ID = mod_convert_data_DB_To_APP_Get_INTEGER(TScreenGroups_DView(istCount).Item("gt_id_pk"))

                    ' The third argument is 20000 plus the article id; an article with id 57
                    ' passes 20057.
                    o_DETALJI = var_DatabaseObject.DBase_Insert_TOUCH_SCREEN_GRUPA_ARTIKAL(osnGRUPA_TS_item, osnARTIKAL.id, 20000 + osnARTIKAL.id)
                Next

            End If
            '
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                ' The log text has the name and the first retail price, formatted with group
                ' separators and two decimals in the current culture. In an English culture 1234.5
                ' shows as "1,234.50", and a zero price already changed to -1 shows as "-1.00".
                Call mod_activity_INSERT_ACTIVITY(str_ActLog_IZMJENA_ARTIKLA, str_PT_ARTIKAL & " " & osnARTIKAL.naziv & "      " & str_PT_CIJENA & " " & osnARTIKAL.cijena_mpc_1.ToString("####,##0.00"))
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                Call mod_activity_INSERT_ACTIVITY(str_ActLog_UNOS_ARTIKLA, str_PT_ARTIKAL & " " & osnARTIKAL.naziv & "      " & str_PT_CIJENA & " " & osnARTIKAL.cijena_mpc_1.ToString("####,##0.00"))
            End If
            '
            varCurrentArticle = osnARTIKAL
            ' The saved object is stored in varCurrentArticle before DialogResult is set to OK,
            ' which closes the modal dialog.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            Dim str_message As String
            Dim frm_error_message As frm_Pub_MESSAGEBOX

            ' Any failure in the save path, including database errors, turns the exception text
            ' into a user message. DialogResult is left unset, so the dialog stays open.
            str_message = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            frm_error_message = New frm_Pub_MESSAGEBOX(str_message, Enum_MessageBox.MSG_ERROR)
            frm_error_message.ShowDialog()

        End Try

    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_OK_Click
    '***************************************************************
    '
    '***************************************************************
    ' Property:     UltraButton_Tisak_Naljepnice_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_Tisak_Naljepnice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak_Naljepnice.Click
        '
        Try
            '
            Call StartOptions_ARTIKAL_PRINT_NALJEPNICA()
            '
        Catch ex As Exception
            ' An error while printing the label is only logged; the dialog is not affected.
            Call mod_log_ErrorFileWrite("623499324" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_Tisak_Naljepnice_Click
    '***************************************************************

    '***************************************************************
    ' Property:     UltraButton_Cancel_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        '
        Try
            ' Setting Cancel closes the dialog without touching the database or varCurrentArticle.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434024" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_Cancel_Click
    '***************************************************************

    '***************************************************************
    ' Property:     UltraButton_Keyboard_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        '
        Try
            ' The focused control is cast to a standard TextBox. If focus is on a control of
            ' another kind, the cast throws; if nothing is focused, reading Name fails. Either
            ' error is only logged.
            Dim o_control_Object As Control = Me.ActiveControl
            Dim o_textbox_Object As TextBox = CType(o_control_Object, System.Windows.Forms.TextBox)
            Dim control_Name As String = o_textbox_Object.Name
            '
            Select Case control_Name
                Case "txt_jmj"
                    Call StartOptions_INSERT_JMJ()
                Case "txt_name"
                    Call StartOptions_INSERT_NAZIV()
                Case "txt_barcode"
                    Call StartOptions_INSERT_BAR_CODE()
                Case "txt_opis"
                    Call StartOptions_INSERT_OPIS()
                    '
                    '
                Case "txt_marza"
                    Call StartOptions_INSERT_MARZA()
                Case "txt_price_mpc"
                    Call StartOptions_INSERT_CIJENA_MPC_1()
                Case "txt_price_2_mpc"
                    Call StartOptions_INSERT_CIJENA_MPC_2()
                Case "txt_price_3_mpc"
                    Call StartOptions_INSERT_CIJENA_MPC_3()
                Case "txt_min_kol_skladiste"
                    Call StartOptions_INSERT_MIN_KOL_SKLADISTE()
                Case "txt_povratna_naknada"
                    Call StartOptions_INSERT_POVRATNA_NAKNADA()
                    '
                    '
                Case "txt_price_vpc"
                    Call StartOptions_INSERT_CIJENA_VPC()
                Case "txt_sifra"
                    Call StartOptions_INSERT_SIFRA()
                    '
            End Select
            '
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434025" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_Keyboard_Click
    '***************************************************************
    '
    '***************************************************************
    ' Property:     UltraButton_down_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_down.Click
        '
        Try
            ' SelectNextControl moves through tab-stop controls only, including nested ones, and
            ' wraps from the last control to the first; the Up button does the same in reverse.
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434026" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_down_Click
    '***************************************************************
    '
    '***************************************************************
    ' Property:     UltraButton_up_Click
    ' Description:  Click Event
    '***************************************************************
    Private Sub UltraButton_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click
        '
        Try
            Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434027" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '***************************************************************
    ' End of Property:     UltraButton_up_Click
    '***************************************************************
    '
    Public Sub StartOptions_INSERT_SIFRA()
        ' All StartOptions_INSERT_ routines reuse one shared keyboard form. SetData must come
        ' before ShowDialog so the form starts from this field's current text, limit and caption.
        ' The text box is replaced only on OK, and focus then returns to the field in either case.
        Try
            '
            Call memFrm_Touch_Keyboard_FULL.SetData(txt_sifra.Text, txt_sifra.MaxLength, str_frmArticlesDetails_Keyboard_SIFRA)
            Call memFrm_Touch_Keyboard_FULL.ShowDialog()
            '
            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                txt_sifra.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            End If
            '
            txt_sifra.Select()
            txt_sifra.Focus()
            '
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434028" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '
    '
    Public Sub StartOptions_INSERT_BAR_CODE()
        ' Unlike the other routines, this one passes the barcode text trimmed, so leading or
        ' trailing spaces are dropped even if the keyboard is cancelled and then confirmed
        ' unchanged.
        Try
            '
            Call memFrm_Touch_Keyboard_FULL.SetData(txt_barcode.Text.Trim, txt_barcode.MaxLength, str_frmArticlesDetails_Keyboard_BAR_CODE)
            Call memFrm_Touch_Keyboard_FULL.ShowDialog()
            '
            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                txt_barcode.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            End If
            '
            txt_barcode.Select()
            txt_barcode.Focus()
            '
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("32011205" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for the description field, limited by txt_opis.MaxLength.
    ''' </summary>
    Public Sub StartOptions_INSERT_OPIS()
        Try
            '
            Call memFrm_Touch_Keyboard_FULL.SetData(txt_opis.Text, txt_opis.MaxLength, str_frmArticlesDetails_Keyboard_OPIS)
            Call memFrm_Touch_Keyboard_FULL.ShowDialog()
            '
            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                txt_opis.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            End If
            '
            txt_opis.Select()
            txt_opis.Focus()
            '
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("32011204" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '
    Public Sub StartOptions_INSERT_JMJ()
        ' Same pattern for the unit of measure field.
        Try
            '
            Call memFrm_Touch_Keyboard_FULL.SetData(txt_jmj.Text, txt_jmj.MaxLength, str_frmArticlesDetails_Keyboard_JMJ)
            Call memFrm_Touch_Keyboard_FULL.ShowDialog()
            '
            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                txt_jmj.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            End If
            '
            txt_jmj.Select()
            txt_jmj.Focus()
            '
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434029" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
    '
    Public Sub StartOptions_INSERT_NAZIV()
        ' Same pattern for the article name; this is the routine the keyboard button opens when
        ' txt_name has focus.
        Try
            '
            Call memFrm_Touch_Keyboard_FULL.SetData(txt_name.Text, txt_name.MaxLength, str_frmArticlesDetails_Keyboard_NAZIV)
            Call memFrm_Touch_Keyboard_FULL.ShowDialog()
            '
            If memFrm_Touch_Keyboard_FULL.DialogResult = DialogResult.OK Then
                txt_name.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            End If
            '
            txt_name.Select()
            txt_name.Focus()
            '
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("623434030" & vbNewLine & ex.ToString)
        End Try
        '
    End Sub
'
#End Region

End Class
