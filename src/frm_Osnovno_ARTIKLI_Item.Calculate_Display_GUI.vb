' Keeps the article form's wholesale and retail price fields in step, styles the form and switches
' its touch-screen controls by program type, and checks the entered values before a save. Each
' price method reads one price box, the VAT percentage label and the return-fee box, and derives
' the other price with shared calculation helpers. The result goes into both the textbox and the
' label of that price. Touch-screen groups and barcodes are held as views over tables passed in,
' and the groups label is rebuilt from its view. Most methods catch errors and log them with a
' numeric tag instead of raising them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports ZXing
Imports TechnoRiver.BarcodeDeveloper

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Derives the wholesale price (VPC) from the retail price (MPC) with
    ''' mod_kalkulacija_cijena_Get_VPC_From_MPC. It also passes the VAT percentage shown in
    ''' lbl_PDV_postotak and the return fee typed in txt_povratna_naknada.
    ''' Calculate_And_Display_MPC_IZ_VPC is the reverse direction, so between them either price box
    ''' can drive the other.
    ''' </summary>
    Public Sub Calculate_And_Display_VPC_IZ_MPC()
        Try

            ' IsNumeric sees the untrimmed text, while the conversion below trims it. Empty or
            ' non-numeric input takes the Else branch, which blanks both prices in both textboxes
            ' and labels, so a stale counterpart price never stays on screen.
            If IsNumeric(txt_price_mpc.Text) Then
                Dim _MPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_price_mpc.Text.Trim)
                Dim _PDV_postotak As Double = mod_convert_data_STRING_To_DOUBLE(Me.lbl_PDV_postotak.Text)
                Dim _PN As Double = mod_convert_data_STRING_To_DOUBLE(txt_povratna_naknada.Text)
                Dim _VPC As Double = mod_kalkulacija_cijena_Get_VPC_From_MPC(_MPC, _PDV_postotak, _PN)
                ' The same formatted value is written to the textbox and the label so they agree.
                ' The format groups thousands and always shows two decimals. With comma grouping
                ' and a dot decimal, 1234.5 shows as "1,234.50", and 0.456 shows as "0.46".
                txt_price_vpc.Text = _VPC.ToString("####,##0.00")
                Me.lbl_price_vpc.Text = _VPC.ToString("####,##0.00")
            Else
                txt_price_vpc.Text = ""
                txt_price_mpc.Text = ""
                Me.lbl_price_vpc.Text = ""
                Me.lbl_price_mpc.Text = ""
            End If

        Catch ex As Exception
            ' On any failure the price fields keep whatever they held before the call; only the
            ' log records it.
            mod_log_ErrorFileWrite("623435535" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of Calculate_And_Display_VPC_IZ_MPC: it reads the wholesale box and writes the retail
    ''' price with mod_kalkulacija_cijena_Get_MPC_From_VPC. It uses the same VAT label and
    ''' return-fee inputs, and clears the same four fields on bad input.
    ''' </summary>
    Public Sub Calculate_And_Display_MPC_IZ_VPC()

        Try

            ' Only the wholesale box is tested here. The return-fee and VAT texts go straight to
            ' the converter, so their handling of blank text depends on
            ' mod_convert_data_STRING_To_DOUBLE.
            If IsNumeric(txt_price_vpc.Text) Then
                Dim _VPC As Double = mod_convert_data_STRING_To_DOUBLE(txt_price_vpc.Text.Trim)
                Dim _PDV_postotak As Double = mod_convert_data_STRING_To_DOUBLE(Me.lbl_PDV_postotak.Text)
                Dim _PN As Double = mod_convert_data_STRING_To_DOUBLE(txt_povratna_naknada.Text)
                Dim _MPC As Double = mod_kalkulacija_cijena_Get_MPC_From_VPC(_VPC, _PDV_postotak, _PN)
                txt_price_mpc.Text = _MPC.ToString("####,##0.00")
                Me.lbl_price_mpc.Text = _MPC.ToString("####,##0.00")
            Else
                txt_price_vpc.Text = ""
                txt_price_mpc.Text = ""
                Me.lbl_price_vpc.Text = ""
                Me.lbl_price_mpc.Text = ""
            End If

        Catch ex As Exception
            ' This tag differs from the one in the reverse calculation, so log entries show which
            ' direction failed.
            mod_log_ErrorFileWrite("623436635" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fixed three-row table of size choices. Integer indexes 1, 2 and 3 are paired with
    ''' the localised names for normal, XL and XXL, in that order. Code that stores or matches a
    ''' size index relies on these exact numbers.
    ''' </summary>
    Public Function CreateSizeDataTable() As DataTable
        Dim _d As New DataTable

        ' Column types are set explicitly so that SizeIndex holds Int32 values rather than strings
        ' when rows are added.
        _d.Columns.Add("SizeIndex", Type.GetType("System.Int32"))
        _d.Columns.Add("SizeName", Type.GetType("System.String"))

        _d.Rows.Add(1, str_frmArticlesDetails_SizeList_NORMAL)
        _d.Rows.Add(2, str_frmArticlesDetails_SizeList_XL)
        _d.Rows.Add(3, str_frmArticlesDetails_SizeList_XXL)

        Return _d
    End Function
    ''' <summary>
    ''' Keeps the table's DefaultView rather than a copy. Any filter or sort later placed on that
    ''' view changes what RedisplayTouchScreenGroups lists. The label is refreshed at once so it
    ''' matches the new data.
    ''' </summary>
    Public Sub Set_TouchScreenGrupe(ByVal inDTable As DataTable)

        Try
            Me.TScreenGroups_DView = inDTable.DefaultView
            RedisplayTouchScreenGroups()

        Catch ex As Exception
            mod_log_ErrorFileWrite("623434038" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the barcode grid to the table's DefaultView, so rows reach the grid through that view
    ''' and any filter or sort on it applies.
    ''' </summary>
    Public Sub Set_BarKodovi_Lista(ByVal inDTable As DataTable)

        Try
            ' The view is kept in BARCODE_dview as well as bound, so other form code can reach the
            ' same rows the grid shows.
            Me.BARCODE_dview = inDTable.DefaultView
            Me.UltraGrid_BarCode.DataSource = Me.BARCODE_dview


        Catch ex As Exception
            mod_log_ErrorFileWrite("623434038" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the touch-screen groups label from scratch, one group name per line, taken from the
    ''' gt_name column of each row in the stored view. Set_TouchScreenGrupe must have stored a view
    ''' first. Without one, reading Count fails and the error is only logged, leaving the label
    ''' empty.
    ''' </summary>
    Public Sub RedisplayTouchScreenGroups()

        Try

            ' The label is cleared first so repeated calls replace the list instead of appending
            ' to it.
            Me.lbl_TouchScreenGrupe.Text = ""

            Dim _ndx_x2 As Integer
            For _ndx_x2 = 0 To Me.TScreenGroups_DView.Count - 1
                ' A line break goes in only when the label already has text, so there is no
                ' leading blank line. Groups "A" and "B" give "A", a line break, then "B". An
                ' empty view leaves the label empty. If the first name converts to empty text, no
                ' break comes before the second name.
                If Me.lbl_TouchScreenGrupe.Text <> "" Then
                    Me.lbl_TouchScreenGrupe.Text = Me.lbl_TouchScreenGrupe.Text & vbNewLine
                End If

                ' Each value passes through mod_convert_data_DB_To_APP_Get_TEXT before it is
                ' appended, so database values such as nulls are handled by that helper rather
                ' than here.
                Me.lbl_TouchScreenGrupe.Text = Me.lbl_TouchScreenGrupe.Text & _
                                               mod_convert_data_DB_To_APP_Get_TEXT(Me.TScreenGroups_DView.Item(_ndx_x2).Item("gt_name"))
            Next


        Catch ex As Exception
            mod_log_ErrorFileWrite("623434037" & vbNewLine & ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Applies the skin: the form back colour, then the static-label, main-label, textbox, barcode,
    ''' option-label, button and grid styles from mod_GUI_MAIN. After that it shows or hides the
    ''' touch-oriented controls according to the licensed program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor


            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat3)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat4)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat7)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat10)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat13)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat14)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat15)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat18)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat19)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat20)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat21)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat22)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat23)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat29)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat31)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat32)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat33)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat34)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat35)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat36)


            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_sifra)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_barcode)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_jmj)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_name)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kategorija)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_articleGroup)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_price_vpc)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_sifra_kpd)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_PDV)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_marza)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_price_mpc)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_price_2_mpc)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_price_3_mpc)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_articleGroup)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_povratna_naknada)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_opis)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_index_color)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_index_size)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_aktivan)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_TouchScreenGrupe)


            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_sifra)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_barcode)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_jmj)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_name)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_kategorija)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_articleGroup)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_price_vpc)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_sifra_kpd)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_PDV)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_marza)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_price_mpc)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_price_2_mpc)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_price_3_mpc)

            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_min_kol_skladiste)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_kalo)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_articleGroup)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_povratna_naknada)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_opis)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_index_color)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_index_size)
            mod_GUI_MAIN.SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_artikal_aktivan)

            ' The barcode control Barcode_RacunNr gets its own styling helper, separate from
            ' labels and textboxes.
            mod_GUI_MAIN.SET_GUI_FORMS_BARCODE(Me.Barcode_RacunNr)


            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_opt_F)


            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_kategorija_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_index_color_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_index_color_Clear)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_index_size_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_index_size_Clear)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Grupa_Artikala_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Grupa_Artikala_Clear)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Sifra_KPD_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Sifra_KPD_Clear)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BarCode_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BarCode_Clear)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Grupa_PDV_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Grupa_PDV_Clear)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_artikal_aktivan_DA)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_artikal_aktivan_NE)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_JMJ_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_TSGroup_Select)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak_Naljepnice)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_BarCode)

            ' In the PC program type, the select/clear buttons, OK, Cancel, keyboard and up/down
            ' buttons are hidden, along with lbl_stat32 and the touch-screen groups label, and the
            ' F-key options label is shown. Every other program type does the exact opposite. The
            ' two branches list the same controls with inverted values, so a control added to one
            ' branch needs the matching line in the other.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_kategorija_Select.Visible = False
                Me.UltraButton_index_color_Select.Visible = False
                Me.UltraButton_index_color_Clear.Visible = False
                Me.UltraButton_index_size_Select.Visible = False
                Me.UltraButton_index_size_Clear.Visible = False
                Me.UltraButton_Grupa_Artikala_Select.Visible = False
                Me.UltraButton_Grupa_Artikala_Clear.Visible = False
                Me.UltraButton_Sifra_KPD_Select.Visible = False
                Me.UltraButton_Sifra_KPD_Clear.Visible = False
                Me.UltraButton_BarCode_Select.Visible = False
                Me.UltraButton_BarCode_Clear.Visible = False
                Me.UltraButton_Grupa_PDV_Select.Visible = False
                Me.UltraButton_Grupa_PDV_Clear.Visible = False
                Me.UltraButton_artikal_aktivan_DA.Visible = False
                Me.UltraButton_artikal_aktivan_NE.Visible = False

                Me.UltraButton_JMJ_Select.Visible = False
                Me.UltraButton_TSGroup_Select.Visible = False
                Me.UltraButton_Tisak_Naljepnice.Visible = False

                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_Keyboard.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False

                Me.lbl_stat32.Visible = False
                Me.lbl_TouchScreenGrupe.Visible = False

                Me.lab_opt_F.Visible = True

            Else
                Me.UltraButton_kategorija_Select.Visible = True
                Me.UltraButton_index_color_Select.Visible = True
                Me.UltraButton_index_color_Clear.Visible = True
                Me.UltraButton_index_size_Select.Visible = True
                Me.UltraButton_index_size_Clear.Visible = True
                Me.UltraButton_Grupa_Artikala_Select.Visible = True
                Me.UltraButton_Grupa_Artikala_Clear.Visible = True
                Me.UltraButton_Sifra_KPD_Select.Visible = True
                Me.UltraButton_Sifra_KPD_Clear.Visible = True
                Me.UltraButton_BarCode_Select.Visible = True
                Me.UltraButton_BarCode_Clear.Visible = True
                Me.UltraButton_Grupa_PDV_Select.Visible = True
                Me.UltraButton_Grupa_PDV_Clear.Visible = True
                Me.UltraButton_artikal_aktivan_DA.Visible = True
                Me.UltraButton_artikal_aktivan_NE.Visible = True

                Me.UltraButton_JMJ_Select.Visible = True
                Me.UltraButton_TSGroup_Select.Visible = True
                Me.UltraButton_Tisak_Naljepnice.Visible = True

                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_Keyboard.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True

                Me.lbl_stat32.Visible = True
                Me.lbl_TouchScreenGrupe.Visible = True

                Me.lab_opt_F.Visible = False
            End If

        Catch ex As Exception
            ' A failure part-way leaves the form partly styled. The log entry is the only trace.
            mod_log_ErrorFileWrite("623434007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns an empty string when every check passes, otherwise the message of the first check
    ''' that fails. The order of the checks therefore decides which message the user sees. The
    ''' result is assigned to the function name and the function exits at once, so later checks
    ''' never run after a failure.
    ''' </summary>
    Public Function CheckInsertedValues() As String
        ' Setting the empty result first means a run with no failures ends at End Function with ""
        ' as the success value.
        CheckInsertedValues = ""

        If txt_name.Text.Trim = "" Then
            CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_EmptyName
            Exit Function
        End If

        If txt_sifra.Text.Trim = "" Then
            CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_EmptySifra
            Exit Function
        End If

        ' Both prices must be numeric, even though each can be derived from the other. Trimmed
        ' text is tested, so surrounding spaces are accepted.
        If Not IsNumeric(txt_price_mpc.Text.Trim) Then
            CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_MPC_CijenaNotNumber
            Exit Function
        End If

        If Not IsNumeric(txt_price_vpc.Text.Trim) Then
            CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_VPC_CijenaNotNumber
            Exit Function
        End If

        'txt_PDV
        If txt_PDV.Text.Trim = "" Then
            ' Only the VAT group textbox is checked for content here. The percentage and type used
            ' further down are read from labels, which this check does not touch.
            CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_VPC_NoPDV_Group
            Exit Function
        End If


        '-----------------------------------------------------------------
        ' BARKOD SE NE MORA UNIJETI
        '-----------------------------------------------------------------
        If txt_barcode.Text.Trim <> "" Then
            ' The emptiness test above trims the text, and this length test counts the trimmed
            ' text too. With a minimum of 8, "12345" fails and the message ends with " 8".
            If txt_barcode.Text.Trim.Length < varConfig_BARCODE_SCANNER.BarCode_MinCodeLength Then
                CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_BarCode_TooShort & " " & _
                                      CStr(varConfig_BARCODE_SCANNER.BarCode_MinCodeLength)
                Exit Function
            End If
        End If

        ' The VAT percentage and type come from labels, not from what the user typed in txt_PDV.
        Dim _PdvPostotak As Double = mod_convert_data_STRING_To_DOUBLE(Me.lbl_PDV_postotak.Text)
        Dim _PdvTip As Integer = mod_convert_data_STRING_To_INTEGER(Me.lbl_PDV_type.Text)

        '- TIP PDV grupe MORA BITI USKLADJEN SA POPISOM KOJEG JE IZDAO PORESKI URED
        '- Provjerava se - samo u slucaju da je zadan "tip_pdv"
        '- PROVJERA TX GRUPE ODGOVARA LI SUSTAVU PDV-a KORISNIKA:
        ' -- akoje korisnik u sustavu PDV-a, tada tx grupa ne smije biti 0%
        ' -- akoje korisnik u nesutava PDV-a, tada tx grupa MORA biti 0%

        If _PdvTip = Enum_PDV_GRUPA_TIP.TAX_OBVEZNIK_PDV = True Then
            ' The enclosing test compares the type with TAX_OBVEZNIK_PDV and then compares that
            ' Boolean with True, so these checks apply only to that type. They also run only when
            ' the fiscal VAT-group check is enabled in configuration. For example, 25 % is
            ' rejected for a user outside the VAT system, and 0 % is rejected for a user inside
            ' it.
            If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_PROVJERA_PDV_GRUPA Then

                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = False Then
                    If _PdvPostotak <> 0 Then
                        CheckInsertedValues = "Akcija je zaustavljena! Korisnik nije u sustavu PDV-a. PDV porez mora biti 0 %!"
                        Exit Function
                    End If
                End If

                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV = True Then
                    If _PdvPostotak = 0 Then
                        CheckInsertedValues = "Akcija je zaustavljena! Korisnik je u sustavu PDV-a. PDV porez ne može biti 0 %!"
                        Exit Function
                    End If
                End If

            End If
        End If


        ' The unit of measure is checked after the VAT rules, so a VAT mismatch is reported before
        ' a missing unit.
        If txt_jmj.Text.Trim = "" Then
            CheckInsertedValues = "Akcija je zaustavljena! Definirajte jedinicu mjere (JMJ) artikla!"
            Exit Function
        End If


        '####### KALKULACIJA CIJENA ########
        Dim _povratna_naknada As Double = mod_convert_data_STRING_To_DOUBLE(txt_povratna_naknada.Text)
        ' The same percentage label is read again here, so _PdvPost holds the same value as
        ' _PdvPostotak above.
        Dim _PdvPost As Double = mod_convert_data_STRING_To_DOUBLE(Me.lbl_PDV_postotak.Text)
        Dim _vpc_varijabla As Double = mod_convert_data_STRING_To_DOUBLE(txt_price_vpc.Text.Trim)
        Dim _mpc_varijabla As Double = mod_convert_data_STRING_To_DOUBLE(txt_price_mpc.Text.Trim)

        ' The entered wholesale and retail prices are checked together against the VAT percentage
        ' and return fee by mod_kalkulacija_cijena_Get_Check_MPC_VPC_Tax. If it returns False, the
        ' user gets a general message that the prices were not calculated correctly.
        Dim _rez As Boolean = mod_kalkulacija_cijena_Get_Check_MPC_VPC_Tax(_vpc_varijabla, _mpc_varijabla, _PdvPost, _povratna_naknada)

        ' This is the last check. If it passes, the function ends with the empty result set at the
        ' start.
        If _rez = False Then
            CheckInsertedValues = str_frmArticlesDetails_MsgBox_Error_PricesNotcalucaltedOK
            Exit Function
        End If
    End Function


End Class
