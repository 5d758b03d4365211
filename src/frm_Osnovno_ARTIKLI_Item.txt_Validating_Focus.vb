' These handlers tidy the article editor's text boxes as the user moves through them. When a box
' gets focus, its text is saved in the shared curVal field, the F-key hint label lab_opt_F is set
' for that box and, on TOUCH installs, the on-screen keyboard button is shown for typed fields and
' hidden for pick-list fields. On Validating, a box whose text differs from curVal is normalised:
' numeric boxes are parsed, clamped or blanked and reformatted to two decimals, and some
' price-related boxes then run Calculate_And_Display_VPC_IZ_MPC or
' Calculate_And_Display_MPC_IZ_VPC. The txt_artikal_aktivan box is held to str_D or str_N, and
' txt_barcode drives a barcode preview.
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LOG_ERRORS
Imports System.ComponentModel
Imports BluePOSM.mod_GUI_MAIN
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_LANGUAGE

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared Validating handler for the editable boxes, dispatched on the control's Name. e.Cancel
    ''' is never set, so focus always moves on; bad input is corrected in place, blanked or replaced
    ''' with a default, and never rejected. Any exception is logged rather than raised, so a failure
    ''' in a recalculation routine never blocks leaving the box.
    ''' </summary>
    Private Sub txt_ALL_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txt_sifra.Validating, txt_price_vpc.Validating, txt_name.Validating, txt_jmj.Validating, txt_articleGroup.Validating, txt_PDV.Validating, txt_barcode.Validating, txt_opis.Validating, txt_index_color.Validating, txt_index_size.Validating, txt_marza.Validating, txt_price_mpc.Validating, txt_price_2_mpc.Validating, txt_price_3_mpc.Validating, txt_povratna_naknada.Validating, txt_min_kol_skladiste.Validating, txt_kalo.Validating
        Try


            '############################################################################################
            Dim objTxt As TextBox = DirectCast(sender, TextBox)

            ' curVal was stored by txt_ALL_GotFocus for this same box, because GotFocus fires
            ' before Validating in WinForms. If the text is unchanged, nothing is reformatted or
            ' recalculated. This also means that typing the same value back in triggers no
            ' recalculation.
            If objTxt.Text = curVal Then Exit Sub

            ' Boxes with empty cases (sifra, jmj, name, index, barcode, opis and the group boxes)
            ' are accepted exactly as typed, with no normalisation.
            Select Case objTxt.Name


                Case "txt_sifra"

                Case "txt_jmj"

                Case "txt_name"

                ' Changing txt_PDV changes only the derived price. The VPC is recomputed from the
                ' current MPC, and this box's own text is left as typed.
                Case "txt_PDV"

                    Call Calculate_And_Display_VPC_IZ_MPC()

                ' Margin rule: numeric input is clamped to at least 0 and shown with two decimals.
                ' Non-numeric or unparsable input clears the box. For example, "-5" becomes 0, and
                ' 1234.5 is shown as "1,234.50" under a culture that uses a comma to group digits,
                ' because both the group and decimal separators follow the current culture.
                Case "txt_marza"
                    Try
                        If IsNumeric(txt_marza.Text) = True Then
                            Dim tmp_marza As Double = 0

                            ' IsNumeric and CType both parse using the current culture, so the
                            ' same separators that the formatted output uses are accepted when the
                            ' value is read back.
                            tmp_marza = CType(txt_marza.Text, Double)

                            If tmp_marza < 0 Then
                                tmp_marza = 0
                            End If

                            ' Zero is a valid margin here: "0" stays as 0.00 rather than being
                            ' blanked, unlike the price boxes below.
                            txt_marza.Text = tmp_marza.ToString("####,##0.00")
                        Else
                            txt_marza.Text = ""
                        End If
                    Catch ex As Exception
                        txt_marza.Text = ""
                    End Try


                ' Same clamp-to-zero and two-decimal rule as the margin. It differs in that the
                ' VPC is recalculated afterwards, whatever the outcome was, including after the
                ' box has been cleared.
                Case "txt_povratna_naknada"

                    Try
                        If IsNumeric(txt_povratna_naknada.Text) = True Then
                            Dim tmp_povratna_naknada As Double = 0

                            tmp_povratna_naknada = CType(txt_povratna_naknada.Text, Double)

                            If tmp_povratna_naknada < 0 Then
                                tmp_povratna_naknada = 0
                            End If

                            txt_povratna_naknada.Text = tmp_povratna_naknada.ToString("####,##0.00")
                        Else
                            txt_povratna_naknada.Text = ""
                        End If
                    Catch ex As Exception
                        txt_povratna_naknada.Text = ""
                    End Try

                    ' Runs after the box has been normalised, so the recalculation sees the
                    ' cleaned text and never the raw input.
                    Call Calculate_And_Display_VPC_IZ_MPC()

                ' Base price rule: only a strictly positive number survives. Zero, negatives and
                ' non-numeric text all clear the box; for example, "0" becomes "", and 12.5
                ' becomes "12.50". After that, the MPC is derived from this VPC, which is the
                ' opposite direction to the txt_price_mpc case.
                Case "txt_price_vpc"
                    Try
                        If IsNumeric(txt_price_vpc.Text) = True Then
                            Dim tmp_price_vpc As Double = 0

                            tmp_price_vpc = CType(txt_price_vpc.Text, Double)

                            If tmp_price_vpc <= 0 Then
                                txt_price_vpc.Text = ""
                            Else
                                txt_price_vpc.Text = tmp_price_vpc.ToString("####,##0.00")
                            End If

                        Else
                            txt_price_vpc.Text = ""
                        End If
                    Catch ex As Exception
                        txt_price_vpc.Text = ""
                    End Try

                    ' Also runs when the box has just been cleared, so the recalculation routine
                    ' must cope with an empty VPC.
                    Call Calculate_And_Display_MPC_IZ_VPC()

                ' Same strictly-positive rule as VPC. Here the direction is reversed: MPC is the
                ' source, and the VPC is derived from it.
                Case "txt_price_mpc"
                    Try
                        If IsNumeric(txt_price_mpc.Text) = True Then
                            Dim tmp_price_mpc As Double = 0

                            tmp_price_mpc = CType(txt_price_mpc.Text, Double)

                            If tmp_price_mpc <= 0 Then
                                txt_price_mpc.Text = ""
                            Else
                                txt_price_mpc.Text = tmp_price_mpc.ToString("####,##0.00")
                            End If
                        Else
                            txt_price_mpc.Text = ""
                        End If
                    Catch ex As Exception
                        txt_price_mpc.Text = ""
                    End Try

                    Call Calculate_And_Display_VPC_IZ_MPC()

                ' The second and third MPC boxes use the same strictly-positive, two-decimal rule.
                ' They trigger no recalculation, so they do not affect the other price fields.
                Case "txt_price_2_mpc"
                    Try
                        If IsNumeric(txt_price_2_mpc.Text) = True Then

                            Dim tmp_price_2_mpc As Double = 0

                            tmp_price_2_mpc = CType(txt_price_2_mpc.Text, Double)

                            If tmp_price_2_mpc <= 0 Then
                                txt_price_2_mpc.Text = ""
                            Else
                                txt_price_2_mpc.Text = tmp_price_2_mpc.ToString("####,##0.00")
                            End If

                        Else
                            txt_price_2_mpc.Text = ""
                        End If
                    Catch ex As Exception
                        txt_price_2_mpc.Text = ""
                    End Try

                Case "txt_price_3_mpc"
                    Try
                        If IsNumeric(txt_price_3_mpc.Text) = True Then
                            Dim tmp_price_3_mpc As Double = 0

                            tmp_price_3_mpc = CType(txt_price_3_mpc.Text, Double)

                            If tmp_price_3_mpc <= 0 Then
                                txt_price_3_mpc.Text = ""
                            Else
                                txt_price_3_mpc.Text = tmp_price_3_mpc.ToString("####,##0.00")
                            End If

                        Else
                            txt_price_3_mpc.Text = ""
                        End If
                    Catch ex As Exception
                        txt_price_3_mpc.Text = ""
                    End Try


                ' Minimum stock quantity: a positive value is formatted to two decimals, and zero
                ' or a negative value clears the box. Non-numeric input is handled differently and
                ' becomes the fixed literal "0,00".
                Case "txt_min_kol_skladiste"
                    Try
                        If IsNumeric(txt_min_kol_skladiste.Text) = True Then
                            Dim tmp_min_kol_skladiste As Double = 0

                            tmp_min_kol_skladiste = CType(txt_min_kol_skladiste.Text, Double)

                            If tmp_min_kol_skladiste <= 0 Then
                                txt_min_kol_skladiste.Text = ""
                            Else
                                txt_min_kol_skladiste.Text = tmp_min_kol_skladiste.ToString("###,##0.00")
                            End If
                        Else
                            ' "0,00" is a literal and is not produced by ToString, so it keeps a
                            ' comma decimal whatever the current culture is. Under a culture that
                            ' uses a point for decimals, it will not match the formatting of the
                            ' positive values.
                            txt_min_kol_skladiste.Text = "0,00"
                        End If
                    Catch ex As Exception
                        txt_min_kol_skladiste.Text = "0,00"
                    End Try

                ' txt_kalo is limited to the range above 0 up to 99. For example, 150 becomes 99
                ' shown with two decimals, 12.5 becomes "12.50", and -3 or 0 clears the box. As
                ' with the minimum quantity, non-numeric text becomes the literal "0,00".
                Case "txt_kalo"
                    Try
                        If IsNumeric(txt_kalo.Text) = True Then
                            Dim tmp_kalo As Double = 0

                            tmp_kalo = CType(txt_kalo.Text, Double)

                            If tmp_kalo <= 0 Then
                                txt_kalo.Text = ""
                            ElseIf tmp_kalo > 99 Then
                                ' The cap is formatted through the same pattern, so it follows the
                                ' current culture, unlike the "0,00" fallback.
                                txt_kalo.Text = 99.ToString("###,##0.00")
                            Else
                                txt_kalo.Text = tmp_kalo.ToString("###,##0.00")
                            End If

                        Else
                            txt_kalo.Text = "0,00"
                        End If
                    Catch ex As Exception
                        txt_kalo.Text = "0,00"
                    End Try

                Case "txt_index_color"

                Case "txt_index_size"

                Case "txt_barcode"
                Case "txt_opis"
                ' These three names are not among the controls listed in this handler's Handles
                ' clause, so these cases are never reached from this handler.
                Case "txt_drinkGroup"
                Case "txt_articleGroup"
                Case "txt_articleType"
                Case "txt_MjestoIzdavanja"
            End Select


            '############################################################################################


        Catch ex As Exception
            ' The leading number in the message distinguishes this handler's entries in the error
            ' log from those of the other handlers in this file.
            mod_log_ErrorFileWrite("623434018" & vbNewLine & ex.ToString)
        End Try

        '############################################################################################

    End Sub

    ''' <summary>
    ''' Shared GotFocus handler. It covers every box handled by Validating, plus
    ''' txt_artikal_aktivan, txt_kategorija and txt_sifra_kpd, which have no validation of their
    ''' own. It prepares the baseline value and the hint text for the box that is being entered.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(sender As System.Object, e As System.EventArgs) Handles _
    txt_sifra.GotFocus, txt_price_vpc.GotFocus, txt_name.GotFocus, txt_jmj.GotFocus, txt_articleGroup.GotFocus, txt_PDV.GotFocus, txt_barcode.GotFocus, txt_artikal_aktivan.GotFocus, txt_opis.GotFocus, txt_index_color.GotFocus, txt_index_size.GotFocus, txt_marza.GotFocus, txt_price_mpc.GotFocus, txt_price_2_mpc.GotFocus, txt_price_3_mpc.GotFocus, txt_povratna_naknada.GotFocus, txt_kategorija.GotFocus, txt_min_kol_skladiste.GotFocus, txt_kalo.GotFocus, txt_sifra_kpd.GotFocus


        Try


            '############################################################################################
            Dim objTxt As TextBox = DirectCast(sender, TextBox)

            ' Applies the form-wide focused appearance before any field-specific changes.
            ' txt_ALL_LostFocus is its counterpart and undoes this when focus leaves.
            Call SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(objTxt)

            ' curVal is a single field shared by all the boxes. It is valid only for the box that
            ' currently has focus, and is overwritten each time another box is entered.
            curVal = objTxt.Text
            '############################################################################################


            '############################################################################################
            Select Case objTxt.Name

                ' Free-text and numeric boxes show the default hint. On TOUCH, they also show the
                ' keyboard button, because the user must type into them. Outside TOUCH, the
                ' button's visibility is left untouched.
                Case "txt_sifra"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If


                Case "txt_barcode"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_opis"
                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default
                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If
                ' txt_jmj is filled by choosing from a list, which is shown by its own hint. The
                ' keyboard button is therefore hidden on TOUCH.
                Case "txt_jmj"
                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Choose_JMJ

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If


                Case "txt_name"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default


                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_price_vpc"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_marza"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_price_mpc"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_price_2_mpc"


                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default


                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If


                Case "txt_price_3_mpc"


                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If


                Case "txt_min_kol_skladiste"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_kalo"


                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If

                Case "txt_povratna_naknada"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = True
                    End If


                ' The index, group, kategorija, PDV and KPD boxes follow the same pick-list
                ' pattern as txt_jmj: each has its own hint string, and the keyboard is hidden.
                Case "txt_index_color"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_IndexColor


                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If

                Case "txt_index_size"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_IndexSize


                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If


                Case "txt_articleGroup"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Choose_GRUPA_ARTIKALA

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If


                Case "txt_kategorija"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Choose_KATEGORIJA_ARTIKALA

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If
                Case "txt_PDV"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Choose_PDV

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If

                Case "txt_sifra_kpd"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Choose_KPD

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If
                ' The active flag takes only the two values str_D and str_N through the key
                ' handlers below. It uses the default hint but needs no on-screen keyboard.
                Case "txt_artikal_aktivan"

                    lab_opt_F.Text = str_frmArticlesDetails_F_options_Default

                    'only for TOUCH DEVICE
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                        UltraButton_Keyboard.Visible = False
                    End If
            End Select
            '############################################################################################


        Catch ex As Exception
            mod_log_ErrorFileWrite("623434019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared LostFocus handler for the same set of boxes as GotFocus. It fires after Validating,
    ''' so it restores the normal appearance only once the text has been normalised.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(sender As System.Object, e As System.EventArgs) Handles _
    txt_sifra.LostFocus, txt_price_vpc.LostFocus, txt_name.LostFocus, txt_jmj.LostFocus, txt_articleGroup.LostFocus, txt_PDV.LostFocus, txt_barcode.LostFocus, txt_artikal_aktivan.LostFocus, txt_opis.LostFocus, txt_index_color.LostFocus, txt_index_size.LostFocus, txt_marza.LostFocus, txt_price_mpc.LostFocus, txt_price_2_mpc.LostFocus, txt_price_3_mpc.LostFocus, txt_povratna_naknada.LostFocus, txt_kategorija.LostFocus, txt_min_kol_skladiste.LostFocus, txt_kalo.LostFocus, txt_sifra_kpd.LostFocus


        Try



            '############################################################################################
            Dim objTxt As TextBox = DirectCast(sender, TextBox)

            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(objTxt)
            '############################################################################################



        Catch ex As Exception
            mod_log_ErrorFileWrite("623434020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps txt_artikal_aktivan to exactly str_D or str_N. The comparison upper-cases the typed
    ''' text first, and anything else, including empty text after a Backspace, is turned into str_N.
    ''' Assigning Text here raises TextChanged again, and on that second pass the text already holds
    ''' one of the two constants.
    ''' </summary>
    Private Sub txt_DA_NE_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_artikal_aktivan.TextChanged
        Try




            '############################################################################################
            Dim objTxt As TextBox = DirectCast(sender, TextBox)

            If objTxt.Text.ToUpper = str_D Then
                objTxt.Text = str_D
            ElseIf objTxt.Text.ToUpper = str_N Then
                objTxt.Text = str_N
            Else
                ' Defaulting to str_N means the field can never be left blank or hold free text.
                objTxt.Text = str_N
            End If
            '############################################################################################




        Catch ex As Exception
            mod_log_ErrorFileWrite("623434021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Translates a keystroke into the flag value: the first character of str_D or str_N, in either
    ''' case, selects that value. Any other printable character selects str_N. Control keys such as
    ''' Backspace are left to the TextBox, and txt_DA_NE_TextChanged then folds the result back to
    ''' str_N.
    ''' </summary>
    Private Sub txt_txt_DA_NE_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_artikal_aktivan.KeyPress
        Try

            '############################################################################################
            Dim objTxt As TextBox = DirectCast(sender, TextBox)

            Dim key As Char
            Dim isMatch As Boolean

            key = Char.ToUpper(e.KeyChar)
            ' CChar takes only the first character of str_D, so the comparison is against its
            ' first letter and not the whole string.
            isMatch = (key = CChar(str_D)) 'da

            If isMatch Then
                objTxt.Text = str_D
            Else
                isMatch = (key = CChar(str_N)) 'ne
                If isMatch Then
                    objTxt.Text = str_N
                ElseIf Char.IsControl(e.KeyChar) = False Then
                    objTxt.Text = str_N
                End If
            End If
            '############################################################################################


        Catch ex As Exception
            mod_log_ErrorFileWrite("623434022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the barcode preview in step with txt_barcode on every edit. The blank test trims the
    ''' text, but the untrimmed text is what is passed to the barcode control as BarcodeData.
    ''' </summary>
    Private Sub txt_barcode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_barcode.TextChanged
        Try


            '############################################################################################
            Dim objTxt As TextBox = DirectCast(sender, TextBox)

            If objTxt.Text.Trim <> "" Then

                picbox_barcode_empty.Visible = False
                Barcode_RacunNr.Visible = True
                Barcode_RacunNr.BarcodeData = objTxt.Text

            Else
                ' When the box is blank, the empty-barcode picture is shown and the barcode
                ' control is given empty data. Barcode_RacunNr itself stays visible in both
                ' branches.
                picbox_barcode_empty.Visible = True
                Barcode_RacunNr.Visible = True
                Barcode_RacunNr.BarcodeData = ""
            End If
            '###########################################################################################


        Catch ex As Exception
            mod_log_ErrorFileWrite("6234343212" & vbNewLine & ex.ToString)
        End Try

    End Sub


End Class
