' Switches the article item form between a read-only view, where each text box is swapped for its
' label and the picker buttons are hidden, and an edit view, and fills in default PDV group and
' category values. The text boxes share one KeyDown, one Click and one KeyPress handler, and each
' handler branches on the sender's Name. Enter, Up and Down move focus. Backspace clears a picked
' value, and F4 or a click opens the selection or input dialog for that field. GRUPE_PDV_dtable
' and KATEGORIJA_dtable are loaded on first use and reused afterwards. Every method catches its
' own exceptions and logs them with a fixed code, so a failure part-way leaves some controls
' updated and others not.
Imports BluePOSM.mod_INISIALIZACIJE
Imports BluePOSM.mod_VARIABLES
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_MAIN_ITEM_CALCULATION

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

#Region "MASTER form function "


    ''' <summary>
    ''' Fills the PDV labels and text box with the group whose percentage matches the configured
    ''' default rate. The results are written to hidden labels (ID, percentage, type), which other
    ''' code can read back.
    ''' </summary>
    Sub SetDefault_PDV_GRUPA()
        Try
            ' Lazy load: the PDV group table is fetched once and then shared with later calls. If
            ' the fetch returns Nothing, the Rows access below throws and the Catch logs it, and
            ' the controls keep their old text.
            If GRUPE_PDV_dtable Is Nothing Then
                GRUPE_PDV_dtable = var_DatabaseObject.DBase_Get_PDV_GRUPA()
            End If
            ' These defaults are what the controls show when no group matches or the feature is
            ' off: empty name, percentage 0, ID -1 and type -1.
            Dim PDV_name As String = ""
            Dim PDV_postotak As Double = 0
            Dim PDV_id As Integer = -1
            Dim PDV_type As Integer = -1
            ' A configured value of -1 turns the lookup off, so the controls get the "no match"
            ' defaults above.
            If varConfig_AUTOPOREZ.Insert_Artikal_PDV = -1 Then GoTo doneNP

            For i As Integer = 0 To GRUPE_PDV_dtable.Rows.Count - 1 Step 1
                ' The stored percentage is rounded by CInt before the compare, which uses banker's
                ' rounding. For example, with a configured 25, a row holding 25.0 or 24.6 matches,
                ' while a row holding 25.5 rounds to 26 and does not.
                Dim PDV_POSTOTAK_val As Integer = CInt(mod_convert_data_DB_To_APP_Get_DOUBLE(GRUPE_PDV_dtable.Rows(i).Item("gpdv_postotak")))
                If PDV_POSTOTAK_val = varConfig_AUTOPOREZ.Insert_Artikal_PDV Then
                    ' The percentage shown is the configured integer, not the row's own value. The
                    ' first matching row wins because of the Exit For below.
                    PDV_postotak = varConfig_AUTOPOREZ.Insert_Artikal_PDV
                    PDV_name = mod_convert_data_DB_To_APP_Get_TEXT(GRUPE_PDV_dtable.Rows(i).Item("gpdv_name"))
                    PDV_id = mod_convert_data_DB_To_APP_Get_INTEGER(GRUPE_PDV_dtable.Rows(i).Item("gpdv_id_pk"))
                    PDV_type = mod_convert_data_DB_To_APP_Get_INTEGER(GRUPE_PDV_dtable.Rows(i).Item("gpdv_type"))
                    Exit For
                End If
            Next
doneNP:

            ' Integer and Double values are assigned straight to Text through implicit conversion,
            ' so an unmatched group shows "-1" in the ID and type labels.
            lbl_PDV_ID.Text = PDV_id
            txt_PDV.Text = PDV_name
            lbl_PDV.Text = PDV_name
            lbl_PDV_postotak.Text = PDV_postotak
            lbl_PDV_type.Text = PDV_type

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434010" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first row of the category table as the default category, writing its name to
    ''' both the label and the text box and its key to the hidden ID label.
    ''' </summary>
    Sub SetDefault_KATEGORIJA()
        Try

            ' Loaded once and reused, the same way as the PDV table.
            If KATEGORIJA_dtable Is Nothing Then
                KATEGORIJA_dtable = mod_CONFIGURATION.var_DatabaseObject.DBase_Get_SYS_ARTIKAL_KATEGORIJA()
            End If

            If KATEGORIJA_dtable Is Nothing = False Then
                ' With an empty table, the category controls are left untouched rather than
                ' cleared.
                If KATEGORIJA_dtable.Rows.Count <> 0 Then
                    lbl_kategorija.Text = KATEGORIJA_dtable.Rows(0).Item("syak_name")
                    txt_kategorija.Text = KATEGORIJA_dtable.Rows(0).Item("syak_name")
                    lbl_kategorija_ID.Text = KATEGORIJA_dtable.Rows(0).Item("syak_id_pk")
                End If
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434010" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only mode: each editable field's text box is hidden and its matching label is shown, so
    ''' values can be seen but not typed.
    ''' </summary>
    Sub SetView_ReadOnly()
        Try

            txt_sifra.Visible = False
            lbl_sifra.Visible = True

            txt_sifra_kpd.Visible = False
            lbl_sifra_kpd.Visible = True

            lbl_barcode.Visible = True
            txt_barcode.Visible = False

            txt_jmj.Visible = False
            lbl_jmj.Visible = True

            txt_name.Visible = False
            lbl_name.Visible = True

            txt_kategorija.Visible = False
            lbl_kategorija.Visible = True

            lbl_articleGroup.Visible = True
            txt_articleGroup.Visible = False

            txt_price_vpc.Visible = False
            lbl_price_vpc.Visible = True

            lbl_PDV.Visible = True
            txt_PDV.Visible = False
            lbl_price_mpc.Visible = True
            txt_price_mpc.Visible = False
            lbl_price_2_mpc.Visible = True
            txt_price_2_mpc.Visible = False
            lbl_price_3_mpc.Visible = True
            txt_price_3_mpc.Visible = False

            lbl_min_kol_skladiste.Visible = True
            txt_min_kol_skladiste.Visible = False

            lbl_kalo.Visible = True
            txt_kalo.Visible = False

            lbl_povratna_naknada.Visible = True
            txt_povratna_naknada.Visible = False

            lbl_opis.Visible = True
            txt_opis.Visible = False

            txt_index_color.Visible = False
            lbl_index_color.Visible = True
            txt_index_size.Visible = False
            lbl_index_size.Visible = True

            lbl_artikal_aktivan.Visible = True
            txt_artikal_aktivan.Visible = False

            ' Every picker (Select/Clear) button is hidden, so no value can be changed through a
            ' dialog either.
            UltraButton_kategorija_Select.Visible = False
            UltraButton_index_color_Select.Visible = False
            UltraButton_index_color_Clear.Visible = False
            UltraButton_index_size_Select.Visible = False
            UltraButton_index_size_Clear.Visible = False
            UltraButton_Grupa_Artikala_Select.Visible = False
            UltraButton_Grupa_Artikala_Clear.Visible = False
            UltraButton_Sifra_KPD_Select.Visible = False
            UltraButton_Sifra_KPD_Clear.Visible = False
            UltraButton_BarCode_Select.Visible = False
            UltraButton_BarCode_Clear.Visible = False
            UltraButton_Grupa_PDV_Select.Visible = False
            UltraButton_Grupa_PDV_Clear.Visible = False
            UltraButton_artikal_aktivan_DA.Visible = False
            UltraButton_artikal_aktivan_NE.Visible = False
            UltraButton_JMJ_Select.Visible = False
            UltraButton_TSGroup_Select.Visible = False

            UltraButton_OK.Visible = False
            UltraButton_Keyboard.Visible = False
            UltraButton_down.Visible = False
            UltraButton_up.Visible = False

            ' In the PC program type, Cancel and label printing are hidden as well; other program
            ' types keep them available in read-only mode.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Cancel.Visible = False
                UltraButton_Tisak_Naljepnice.Visible = False
            Else
                UltraButton_Cancel.Visible = True
                UltraButton_Tisak_Naljepnice.Visible = True
            End If

            lbl_name.Select()
            lbl_name.Focus()

            ' The margin field and lbl_stat20 appear only here. Edit mode hides txt_marza and both
            ' labels.
            lbl_marza.Visible = True
            txt_marza.Visible = False
            lbl_stat20.Visible = True


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434013" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edit mode: the reverse of SetView_ReadOnly, showing text boxes instead of labels. Only the
    ''' PDV Select/Clear buttons have their visibility set here. The other picker buttons keep
    ''' whatever visibility they had before, so after SetView_ReadOnly they stay hidden.
    ''' </summary>
    Sub SetView_Edit()
        Try


            txt_sifra.Visible = True
            lbl_sifra.Visible = False

            txt_sifra_kpd.Visible = True
            lbl_sifra_kpd.Visible = False

            lbl_barcode.Visible = False
            txt_barcode.Visible = True

            txt_jmj.Visible = True
            lbl_jmj.Visible = False

            txt_name.Visible = True
            lbl_name.Visible = False

            txt_kategorija.Visible = True
            lbl_kategorija.Visible = False

            lbl_articleGroup.Visible = False
            txt_articleGroup.Visible = True

            txt_price_vpc.Visible = True
            lbl_price_vpc.Visible = False

            lbl_PDV.Visible = False
            txt_PDV.Visible = True

            lbl_price_mpc.Visible = False
            txt_price_mpc.Visible = True

            lbl_price_2_mpc.Visible = False
            txt_price_2_mpc.Visible = True

            lbl_price_3_mpc.Visible = False
            txt_price_3_mpc.Visible = True

            lbl_min_kol_skladiste.Visible = False
            txt_min_kol_skladiste.Visible = True


            lbl_kalo.Visible = False
            txt_kalo.Visible = True

            lbl_povratna_naknada.Visible = False
            txt_povratna_naknada.Visible = True


            lbl_opis.Visible = False
            txt_opis.Visible = True

            txt_index_color.Visible = True
            lbl_index_color.Visible = False
            txt_index_size.Visible = True
            lbl_index_size.Visible = False

            lbl_artikal_aktivan.Visible = False
            txt_artikal_aktivan.Visible = True

            txt_index_color.Visible = True
            lbl_index_color.Visible = False
            txt_index_size.Visible = True
            lbl_index_size.Visible = False

            lbl_artikal_aktivan.Visible = False
            txt_artikal_aktivan.Visible = True

            lbl_marza.Visible = False
            txt_marza.Visible = False
            lbl_stat20.Visible = False


            ' Editing an existing item (VIEW_EDIT) keeps the prices and the PDV editable unless
            ' varConfig_SKLADISTE_ZPC is on. In that case the VPC, MPC and PDV fields go back to
            ' read-only labels, and their PDV picker buttons are hidden.
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then

                If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_ZPC = True Then

                    txt_price_mpc.Visible = False
                    txt_PDV.Visible = False
                    txt_price_vpc.Visible = False

                    lbl_price_mpc.Visible = True
                    lbl_PDV.Visible = True
                    lbl_price_vpc.Visible = True

                    UltraButton_Grupa_PDV_Select.Visible = False
                    UltraButton_Grupa_PDV_Clear.Visible = False

                End If
            Else
                txt_price_mpc.Visible = True
                txt_sifra_kpd.Visible = True

                txt_PDV.Visible = True
                txt_price_vpc.Visible = True

                If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                    UltraButton_Grupa_PDV_Select.Visible = False
                    UltraButton_Grupa_PDV_Clear.Visible = False
                Else
                    UltraButton_Grupa_PDV_Select.Visible = True
                    UltraButton_Grupa_PDV_Clear.Visible = True
                End If

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434014" + vbNewLine + ex.ToString)
        End Try
    End Sub

#End Region

#Region "EVENTS"


    Private Sub txt_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txt_price_vpc.KeyDown,
        txt_index_color.KeyDown,
        txt_index_size.KeyDown,
        txt_marza.KeyDown,
        txt_price_mpc.KeyDown,
        txt_price_2_mpc.KeyDown,
        txt_price_3_mpc.KeyDown,
        txt_povratna_naknada.KeyDown,
        txt_min_kol_skladiste.KeyDown,
        txt_kalo.KeyDown,
        txt_name.KeyDown,
        txt_sifra.KeyDown,
        txt_barcode.KeyDown,
        txt_articleGroup.KeyDown,
        txt_kategorija.KeyDown,
        txt_PDV.KeyDown,
        txt_artikal_aktivan.KeyDown,
        txt_jmj.KeyDown,
        txt_sifra_kpd.KeyDown,
        txt_opis.KeyDown

        Try


            ' The sender is cast to TextBox without a check. That is safe only because the Handles
            ' list names text boxes alone, and the Name drives every branch below.
            Dim tb As TextBox = sender

            ' Enter or Down on any box except txt_opis moves to the next tab-stop control,
            ' wrapping at the end. txt_opis is the multi-line description, and for it focus jumps
            ' back to txt_name and the key is marked handled, so no new line is inserted.
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then

                Select Case tb.Name

                    Case "txt_opis"

                    Case Else
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Exit Sub
                End Select

                e.Handled = True

                If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                    txt_name.Select()
                    txt_name.Focus()

                Else
                    txt_name.Select()
                    txt_name.Focus()
                End If

            ElseIf e.KeyCode = Keys.Up Then


                ' Up mirrors Down: the previous tab-stop control for ordinary boxes, while
                ' txt_opis sends focus to txt_index_size.
                Select Case tb.Name

                    Case "txt_opis"
                    Case Else
                        Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                        Exit Sub

                End Select

                txt_index_size.Select()
                txt_index_size.Focus()

                e.Handled = True

            ElseIf (e.KeyCode = Keys.Back) Then

                ' Backspace on a lookup field clears the whole selection: the visible text, the
                ' display label and the hidden ID or number labels. e.Handled is not set, so the
                ' box still processes the key itself afterwards. Free-text fields get no special
                ' handling.
                Select Case tb.Name

                    Case "txt_index_color"
                        txt_index_color.Text = ""
                        lbl_index_color.Text = ""
                        lbl_index_color_nr.Text = ""
                        ' Resetting the swatch to the form's background removes the colour preview
                        ' of the cleared colour index.
                        lbl_index_color_color.BackColor = Me.BackColor
                    Case "txt_index_size"
                        txt_index_size.Text = ""
                        lbl_index_size.Text = ""
                        lbl_index_size_nr.Text = ""

                    Case "txt_PDV"
                        txt_PDV.Text = ""
                        lbl_PDV.Text = ""
                        lbl_PDV_ID.Text = ""
                        ' The percentage is reset to "0" rather than emptied, and
                        ' Calculate_And_Display_VPC_IZ_MPC is called only after all the PDV labels
                        ' are cleared, so it runs against the cleared values.
                        lbl_PDV_postotak.Text = "0"
                        lbl_PDV_type.Text = ""

                        Calculate_And_Display_VPC_IZ_MPC()

                    Case "txt_sifra_kpd"
                        txt_sifra_kpd.Text = ""
                        txt_sifra_kpd.Text = ""
                        lbl_sifra_kpd.Text = ""

                    Case "txt_articleGroup"
                        lbl_articleGroup.Text = ""
                        txt_articleGroup.Text = ""
                        lbl_articleGroup_ID.Text = ""

                End Select

            ElseIf (e.KeyCode = Keys.F4) Then

                ' F4 opens the selection dialog only for fields backed by a lookup. Other boxes
                ' ignore it.
                Select Case tb.Name

                    Case "txt_index_color"
                        StartOptions_SELECT_INDEX_COLOR()

                    Case "txt_index_size"
                        StartOptions_SELECT_INDEX_SIZE()

                    Case "txt_articleGroup"
                        StartOptions_SELECT_GRUPA_ARTIKALA()

                    Case "txt_kategorija"
                        StartOptions_SELECT_KATEGORIJA()

                    Case "txt_PDV"
                        StartOptions_SELECT_GRUPA_PDV()

                    Case "txt_sifra_kpd"
                        StartOptions_SELECT_SIFRA_KPD()

                    Case "txt_jmj"
                        StartOptions_SELECT_JMJ()

                End Select

            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434015" + vbNewLine + ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Click opens the input or selection dialog for the clicked field. txt_artikal_aktivan is not
    ''' in the Handles list, so clicking it does nothing here.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txt_price_vpc.Click,
        txt_index_color.Click,
        txt_index_size.Click,
        txt_marza.Click,
        txt_price_mpc.Click,
        txt_price_2_mpc.Click,
        txt_price_3_mpc.Click,
        txt_povratna_naknada.Click,
        txt_min_kol_skladiste.Click,
        txt_kalo.Click,
        txt_name.Click,
        txt_sifra.Click,
        txt_barcode.Click,
        txt_articleGroup.Click,
        txt_kategorija.Click,
        txt_PDV.Click,
        txt_jmj.Click,
        txt_sifra_kpd.Click,
        txt_opis.Click

        Try

            ' In the PC program type, clicks do nothing, and values are typed or picked with F4
            ' instead.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Exit Sub

            Dim tb As TextBox = sender

            Select Case tb.Name

                Case "txt_marza"
                    StartOptions_INSERT_MARZA()

                Case "txt_price_mpc"
                    StartOptions_INSERT_CIJENA_MPC_1()

                Case "txt_price_2_mpc"
                    StartOptions_INSERT_CIJENA_MPC_2()

                Case "txt_price_3_mpc"
                    StartOptions_INSERT_CIJENA_MPC_3()

                Case "txt_min_kol_skladiste"
                    StartOptions_INSERT_MIN_KOL_SKLADISTE()

                Case "txt_kalo"
                    StartOptions_INSERT_KALO()

                Case "txt_povratna_naknada"
                    StartOptions_INSERT_POVRATNA_NAKNADA()

                Case "txt_price_vpc"
                    StartOptions_INSERT_CIJENA_VPC()

                Case "txt_index_color"
                    StartOptions_SELECT_INDEX_COLOR()

                Case "txt_index_size"
                    StartOptions_SELECT_INDEX_SIZE()

                Case "txt_sifra"
                    StartOptions_INSERT_SIFRA()

                Case "txt_barcode"
                    StartOptions_INSERT_BAR_CODE()

                Case "txt_opis"
                    StartOptions_INSERT_OPIS()

                Case "txt_jmj"
                    StartOptions_INSERT_JMJ()

                Case "txt_name"
                    StartOptions_INSERT_NAZIV()

                Case "txt_articleGroup"
                    StartOptions_SELECT_GRUPA_ARTIKALA()

                Case "txt_kategorija"
                    StartOptions_SELECT_KATEGORIJA()

                Case "txt_PDV"
                    StartOptions_SELECT_GRUPA_PDV()

                Case "txt_sifra_kpd"
                    StartOptions_SELECT_SIFRA_KPD()

            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434016" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ' ONLY NUMBERS
    Private Sub txt_ALL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
       txt_price_vpc.KeyPress,
       txt_index_color.KeyPress,
       txt_index_size.KeyPress,
       txt_marza.KeyPress,
       txt_price_mpc.KeyPress,
       txt_price_2_mpc.KeyPress,
       txt_price_3_mpc.KeyPress,
       txt_povratna_naknada.KeyPress,
       txt_min_kol_skladiste.KeyPress,
       txt_kalo.KeyPress
        ' Filters the numeric fields, including the index colour and size boxes.
        Try

            ' Only characters that Char.IsLetter accepts are rejected, letters from any alphabet
            ' included. Digits, spaces, signs, separators and control keys such as Backspace still
            ' reach the box, and text pasted in does not pass through this check.
            If Char.IsLetter(e.KeyChar) Then
                e.Handled = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434017" + vbNewLine + ex.ToString)
        End Try
    End Sub


#End Region

End Class
