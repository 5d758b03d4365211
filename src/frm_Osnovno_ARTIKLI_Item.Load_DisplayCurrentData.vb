' Fills the article details dialog: it builds an empty form, sets captions and file dialogs when
' the form loads, and copies an article object into the form's controls. Two pieces of state are
' shared: varCurrentArticle, the article being shown, and enum_FormMode, which DisplayCurrentData
' sets and SetAllStaticStrings reads. Most fields are written twice, to a text box for the edit
' view and to a label for the read-only view, so either view shows the same value.
' SetAllStaticStrings runs at Load, so DisplayCurrentData should set the mode before the form is
' first shown, or the caption will not match the view. Errors are caught in each method and logged
' under a numeric code rather than raised.
Imports BluePOSM.mod_COLORS
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_RiskKorisnik
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_CS_RADNA_STANICA
Imports BluePOSM.mod_osn_ARTIKLI_KATEGORIJE
Imports BluePOSM.mod_osn_PDV
Imports BluePOSM.mod_osn_ARTIKLI
Imports BluePOSM.mod_osn_ARTIKLI_GRUPE
Imports BluePOSM.mod_osn_ARTIKLI_3_Prod_Veze
Imports BluePOSM.mod_LOG
Imports BluePOSM.mod_FINA_REPORT
Imports BluePOSM.mod_dbConnection
Imports System.Data.SqlClient

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts with a fresh article object, so varCurrentArticle has a value even if
    ''' DisplayCurrentData is later passed Nothing. An exception here is only logged, which can
    ''' leave the form partly built.
    ''' </summary>
    Public Sub New()
        varCurrentArticle = New cls_osn_ARTIKAL_Item
        Flag_TSgroup_Changed = False
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Both calls need the controls created by InitializeComponent. Resetting here means a
            ' form that is never given data opens with blank fields instead of designer text.
            Display_GUI()
            ResetAllTextBoxesAndLabels()
            'inicijalizacija ARTICLE_BUTTON_SIZE_dtable
            'obavezno poslije Display_GUI jer tamo inicijalizira COLOR palette size
            ARTICLE_BUTTON_SIZE_dtable = CreateSizeDataTable()

        Catch ex As Exception
            ' Each method logs under its own numeric prefix, so a log entry can be traced to the
            ' method that wrote it.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_ListBig_Artikli_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The two dialogs open in separate configured folders and have separate titles. Both
            ' filters accept jpg and png.
            OpenFileDialog_Icon.InitialDirectory = var_PNG_path
            OpenFileDialog_Image.InitialDirectory = var_JPG_path
            OpenFileDialog_Icon.Title = mod_LANGUAGE.str_frmArticlesDetails_OpenFile_PNG
            OpenFileDialog_Icon.Filter = "Image files (*.jpg;*.png)|*.jpg;*.png"
            OpenFileDialog_Image.Title = mod_LANGUAGE.str_frmArticlesDetails_OpenFile_JPG
            OpenFileDialog_Image.Filter = "Image files (*.jpg;*.png)|*.jpg;*.png"

            ' The caption and function-key hint are chosen from enum_FormMode as it stands at this
            ' moment.
            SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("62343442323" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A form gets KeyDown for keys pressed inside child controls only when KeyPreview is set, so
    ''' these shortcuts depend on that setting.
    ''' </summary>
    Private Sub frm_admin_articles_details_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it with Cancel.
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Case Keys.F7
                    ' Label printing is offered only in read-only mode, and OK through F9 only in
                    ' the editable modes, so each key does nothing in the other view.
                    If Me.enum_FormMode = Enum_DialogMode.VIEW_READONLY Then StartOptions_ARTIKAL_PRINT_NALJEPNICA()
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
                Case Keys.F9
                    ' The OK handler is called directly with Nothing for both sender and event
                    ' args, so it must not rely on either.
                    If Me.enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then UltraButton_OK_Click(Nothing, Nothing)
                ' F8 is listed but has no action.
                Case Keys.F8
            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' Edit and new modes share the same function-key hint and differ only in caption. Any
            ' other mode leaves the previous texts in place.
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = mod_LANGUAGE.str_frmArticlesDetails_Caption_View
                    lab_opt_F.Text = mod_LANGUAGE.str_frmArticlesDetails_F_options_View
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = mod_LANGUAGE.str_frmArticlesDetails_Caption_Edit
                    lab_opt_F.Text = mod_LANGUAGE.str_frmArticlesDetails_F_options_Default
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = mod_LANGUAGE.str_frmArticlesDetails_Caption_New
                    lab_opt_F.Text = mod_LANGUAGE.str_frmArticlesDetails_F_options_Default
            End Select

            lbl_stat1.Text = mod_LANGUAGE.str_PT_SIFRA
            lbl_stat2.Text = mod_LANGUAGE.str_PT_JMJ
            lbl_stat3.Text = mod_LANGUAGE.str_PT_NAZIV
            lbl_stat4.Text = mod_LANGUAGE.str_PT_CIJENA_VPC
            lbl_stat7.Text = mod_LANGUAGE.str_PT_PDV_GRUPA
            lbl_stat10.Text = mod_LANGUAGE.str_PT_GRUPA_ARTIKALA
            lbl_stat13.Text = mod_LANGUAGE.str_PT_ARTIKAL_AKTIVAN
            lbl_stat14.Text = mod_LANGUAGE.str_PT_BARKOD
            lbl_stat15.Text = mod_LANGUAGE.str_PT_OPIS_ARTIKLA
            lbl_stat18.Text = mod_LANGUAGE.str_PT_BOJA_BOTUNA
            lbl_stat19.Text = mod_LANGUAGE.str_PT_VELICINA_BOTUNA
            lbl_stat20.Text = mod_LANGUAGE.str_PT_MARZA
            lbl_stat21.Text = mod_LANGUAGE.str_PT_CIJENA_MPC
            lbl_stat22.Text = mod_LANGUAGE.str_PT_CIJENA_2_MPC
            lbl_stat23.Text = mod_LANGUAGE.str_PT_CIJENA_3_MPC
            lbl_stat29.Text = mod_LANGUAGE.str_PT_POV_NAKNADA
            lbl_stat31.Text = mod_LANGUAGE.str_PT_KATEGORIJA
            lbl_stat32.Text = mod_LANGUAGE.str_PT_TOUCH_SCREEN_GRUPE
            lbl_stat33.Text = mod_LANGUAGE.str_PT_MIN_KOL_NA_SKLADISTU
            lbl_stat34.Text = mod_LANGUAGE.str_PT_KALO
            lbl_stat35.Text = str_PT_KPD_SIFRA_ARTIKLA
            lbl_stat36.Text = str_PT_DODATNI_BAR_KODOVI

            UltraButton_artikal_aktivan_DA.Text = mod_LANGUAGE.str_DA
            UltraButton_artikal_aktivan_NE.Text = mod_LANGUAGE.str_NE

            UltraButton_Tisak_Naljepnice.Text = mod_LANGUAGE.str_btn_ISPIS_NALJEPNICE

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "GUI DISPLAY"
    ''' <summary>
    ''' Sets the mode, switches the controls to read-only or editable, then either prepares a blank
    ''' new article or copies every field of varCurrentArticle into its text box and label. A value
    ''' of -1 in a numeric field means no value and is shown as blank.
    ''' </summary>
    Public Sub DisplayCurrentData(ByVal in_obj As cls_osn_ARTIKAL_Item, ByVal in_ViewInfo As Enum_DialogMode)
        Try

            enum_FormMode = in_ViewInfo

            ' When Nothing is passed, the article already held by the form is shown again.
            If in_obj IsNot Nothing Then varCurrentArticle = in_obj

            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                SetView_ReadOnly()
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                SetView_Edit()
            Else 'VIEW_NEW
                ' New mode uses the same editable layout as edit mode.
                SetView_Edit()
            End If


            ' In new mode nothing from varCurrentArticle is displayed. The form is cleared, then
            ' given the configured default unit, category and VAT group, and the method returns.
            ' The defaults are set after the reset, so the reset does not wipe them.
            If enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                ResetAllTextBoxesAndLabels()

                'inicijalizacija podataka
                txt_jmj.Text = varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_JMJ_AUTO
                SetDefault_KATEGORIJA()
                SetDefault_PDV_GRUPA()


                Return
            End If

            'sve varijable koje NEMA su vezane uz artikal
            If varCurrentArticle.sifra = "" Then
                txt_sifra.Text = ""
                lbl_sifra.Text = ""
            Else
                txt_sifra.Text = varCurrentArticle.sifra
                lbl_sifra.Text = varCurrentArticle.sifra
            End If

            ' From here on each value is written to both controls, so switching views later does
            ' not need another copy.
            txt_sifra_kpd.Text = varCurrentArticle.sifra_KPD
            lbl_sifra_kpd.Text = varCurrentArticle.sifra_KPD

            lbl_barcode.Text = varCurrentArticle.barcode
            txt_barcode.Text = varCurrentArticle.barcode
            ' Values other than 1, 2 or 3 leave the barcode control's current symbology unchanged.
            Select Case varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_BARCODE_TYPE
                Case 1 'code39
                    Barcode_RacunNr.Symbology = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeSymbology.Code39
                Case 2 'code128
                    Barcode_RacunNr.Symbology = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeSymbology.Code128
                Case 3 'ean13
                    Barcode_RacunNr.Symbology = TechnoRiver.BarcodeDeveloper.BarcodeControl.BarcodeSymbology.EAN13
            End Select


            ' An empty barcode hides the barcode control and shows the placeholder picture in its
            ' place.
            If varCurrentArticle.barcode <> "" Then
                picbox_barcode_empty.Visible = False
                Barcode_RacunNr.Visible = True
                Barcode_RacunNr.BarcodeData = varCurrentArticle.barcode
            Else
                picbox_barcode_empty.Visible = True
                Barcode_RacunNr.Visible = False
                Barcode_RacunNr.BarcodeData = ""
            End If

            txt_jmj.Text = varCurrentArticle.jmj
            lbl_jmj.Text = varCurrentArticle.jmj

            txt_name.Text = varCurrentArticle.naziv
            lbl_name.Text = varCurrentArticle.naziv

            txt_kategorija.Text = varCurrentArticle.Kategorija_Name
            lbl_kategorija.Text = varCurrentArticle.Kategorija_Name
            lbl_kategorija_ID.Text = varCurrentArticle.Kategorija_ID

            ' The format groups thousands and always shows two decimals; separators follow the
            ' current culture. Under invariant culture, 1234.5 becomes "1,234.50" and 0 becomes
            ' "0.00".
            If varCurrentArticle.cijena_vpc = -1 Then
                txt_price_vpc.Text = ""
                lbl_price_vpc.Text = ""
            Else
                txt_price_vpc.Text = varCurrentArticle.cijena_vpc.ToString("####,##0.00")
                lbl_price_vpc.Text = varCurrentArticle.cijena_vpc.ToString("####,##0.00")
            End If


            'ova 2 dio spadaju zajdo u PDV

            If varCurrentArticle.pdv_id = -1 Then
                ' With no VAT group, the percentage label is set to "0" instead of blank, the same
                ' as the reset does.
                lbl_PDV.Text = ""
                txt_PDV.Text = ""
                lbl_PDV_ID.Text = ""
                lbl_PDV_postotak.Text = "0"
                lbl_PDV_type.Text = ""
            Else

                lbl_PDV.Text = varCurrentArticle.pdv_naziv
                txt_PDV.Text = varCurrentArticle.pdv_naziv
                ' Numeric ID and percentage values are assigned straight to Text and are converted
                ' implicitly.
                lbl_PDV_ID.Text = varCurrentArticle.pdv_id
                lbl_PDV_postotak.Text = varCurrentArticle.pdv_postotak
                lbl_PDV_type.Text = varCurrentArticle.pdv_type

            End If


            If varCurrentArticle.cijena_mpc_1 = -1 Then
                txt_price_mpc.Text = ""
                lbl_price_mpc.Text = ""
            Else
                txt_price_mpc.Text = varCurrentArticle.cijena_mpc_1.ToString("####,##0.00")
                lbl_price_mpc.Text = varCurrentArticle.cijena_mpc_1.ToString("####,##0.00")
            End If

            If varCurrentArticle.cijena_mpc_2 = -1 Then
                txt_price_2_mpc.Text = ""
                lbl_price_2_mpc.Text = ""
            Else
                txt_price_2_mpc.Text = varCurrentArticle.cijena_mpc_2.ToString("####,##0.00")
                lbl_price_2_mpc.Text = varCurrentArticle.cijena_mpc_2.ToString("####,##0.00")
            End If

            If varCurrentArticle.cijena_mpc_3 = -1 Then
                txt_price_3_mpc.Text = ""
                lbl_price_3_mpc.Text = ""
            Else
                txt_price_3_mpc.Text = varCurrentArticle.cijena_mpc_3.ToString("####,##0.00")
                lbl_price_3_mpc.Text = varCurrentArticle.cijena_mpc_3.ToString("####,##0.00")
            End If

            If varCurrentArticle.min_kol_skladiste = -1 Then
                txt_min_kol_skladiste.Text = ""
                lbl_min_kol_skladiste.Text = ""
            Else
                txt_min_kol_skladiste.Text = varCurrentArticle.min_kol_skladiste.ToString("####,##0.00")
                lbl_min_kol_skladiste.Text = varCurrentArticle.min_kol_skladiste.ToString("####,##0.00")
            End If

            If varCurrentArticle.kalo = -1 Then
                txt_kalo.Text = ""
                lbl_kalo.Text = ""
            Else
                txt_kalo.Text = varCurrentArticle.kalo.ToString("####,##0.00")
                lbl_kalo.Text = varCurrentArticle.kalo.ToString("####,##0.00")
            End If

            If varCurrentArticle.grupa_id = -1 Then
                ' Unlike the other ID labels, a missing group is written as "-1" here, while
                ' ResetAllTextBoxesAndLabels leaves this label empty.
                lbl_articleGroup_ID.Text = "-1"
                txt_articleGroup.Text = ""
                lbl_articleGroup.Text = ""
            Else
                lbl_articleGroup_ID.Text = varCurrentArticle.grupa_id
                txt_articleGroup.Text = varCurrentArticle.grupa_naziv
                lbl_articleGroup.Text = varCurrentArticle.grupa_naziv
            End If


            If varCurrentArticle.povratna_naknada = -1 Then
                txt_povratna_naknada.Text = ""
                lbl_povratna_naknada.Text = ""
            Else
                txt_povratna_naknada.Text = varCurrentArticle.povratna_naknada.ToString("####,##0.00")
                lbl_povratna_naknada.Text = varCurrentArticle.povratna_naknada.ToString("####,##0.00")
            End If



            txt_opis.Text = varCurrentArticle.opis
            lbl_opis.Text = varCurrentArticle.opis

            ' The colour index is used three ways: its display name, the raw number and a colour
            ' swatch.
            txt_index_color.Text = mod_color_Get_COLOR_NAME_By_Index(varCurrentArticle.index_color)
            lbl_index_color.Text = mod_color_Get_COLOR_NAME_By_Index(varCurrentArticle.index_color)
            lbl_index_color_nr.Text = varCurrentArticle.index_color
            Dim iTempColor As Color = mod_color_Get_COLOR_By_Index(varCurrentArticle.index_color)

            ' If the lookup returns an empty Color, the swatch takes the form's background so it
            ' looks blank.
            If Not iTempColor.IsEmpty Then
                lbl_index_color_color.BackColor = iTempColor
            Else
                lbl_index_color_color.BackColor = Me.BackColor
            End If


            ' Only sizes 1 to 3 have names. Any other value, including 0, blanks the name, the
            ' text box and the number label.
            Select Case varCurrentArticle.index_size
                Case 1
                    txt_index_size.Text = mod_LANGUAGE.str_frmArticlesDetails_SizeList_NORMAL
                    lbl_index_size.Text = mod_LANGUAGE.str_frmArticlesDetails_SizeList_NORMAL
                    lbl_index_size_nr.Text = "1"
                Case 2
                    txt_index_size.Text = mod_LANGUAGE.str_frmArticlesDetails_SizeList_XL
                    lbl_index_size.Text = mod_LANGUAGE.str_frmArticlesDetails_SizeList_XL
                    lbl_index_size_nr.Text = "2"
                Case 3
                    txt_index_size.Text = mod_LANGUAGE.str_frmArticlesDetails_SizeList_XXL
                    lbl_index_size.Text = mod_LANGUAGE.str_frmArticlesDetails_SizeList_XXL
                    lbl_index_size_nr.Text = "3"
                Case Else
                    txt_index_size.Text = ""
                    lbl_index_size.Text = ""
                    lbl_index_size_nr.Text = ""
            End Select

            ' The text box gets the one-letter form of yes or no and the label gets the full word.
            ' The label is coloured with the skin's OK or error colour.
            If varCurrentArticle.active = True Then
                txt_artikal_aktivan.Text = mod_LANGUAGE.str_D
                lbl_artikal_aktivan.Text = mod_LANGUAGE.str_DA
                lbl_artikal_aktivan.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                txt_artikal_aktivan.Text = mod_LANGUAGE.str_N
                lbl_artikal_aktivan.Text = mod_LANGUAGE.str_NE
                lbl_artikal_aktivan.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If



        Catch ex As Exception
            ' Unlike the other methods, a failure here is also shown to the user in a modal
            ' message box, with the text run through the database error formatter before the full
            ' exception is logged. Fields filled before the exception keep their new values.
            Dim varMessage As String = "623434005" & vbNewLine
            varMessage &= mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim DBError As New frm_Pub_MESSAGEBOX(varMessage, Enum_MessageBox.MSG_ERROR)
            DBError.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears every display control. It is called by the constructor and for new articles. It
    ''' leaves txt_sifra untouched. The touch-screen group and margin fields are cleared here but
    ''' never filled by DisplayCurrentData.
    ''' </summary>
    Public Sub ResetAllTextBoxesAndLabels()
        Try

            lbl_sifra.Text = ""

            lbl_barcode.Text = ""
            txt_barcode.Text = ""

            lbl_TouchScreenGrupe.Text = ""

            picbox_barcode_empty.Visible = True
            Barcode_RacunNr.Visible = False
            Barcode_RacunNr.BarcodeData = ""

            txt_jmj.Text = ""
            lbl_jmj.Text = ""

            txt_name.Text = ""
            lbl_name.Text = ""

            txt_kategorija.Text = ""
            lbl_kategorija.Text = ""
            lbl_kategorija_ID.Text = ""

            txt_price_vpc.Text = ""
            lbl_price_vpc.Text = ""

            lbl_sifra_kpd.Text = ""
            txt_sifra_kpd.Text = ""

            lbl_PDV.Text = ""
            txt_PDV.Text = ""
            lbl_PDV_ID.Text = ""
            ' The VAT percentage resets to "0" rather than blank, matching the no-VAT case in
            ' DisplayCurrentData.
            lbl_PDV_postotak.Text = "0"
            lbl_PDV_type.Text = ""

            txt_marza.Text = ""
            lbl_marza.Text = ""

            txt_price_mpc.Text = ""
            lbl_price_mpc.Text = ""

            txt_price_2_mpc.Text = ""
            lbl_price_2_mpc.Text = ""

            txt_price_3_mpc.Text = ""
            lbl_price_3_mpc.Text = ""

            txt_min_kol_skladiste.Text = ""
            lbl_min_kol_skladiste.Text = ""

            txt_kalo.Text = ""
            lbl_kalo.Text = ""

            lbl_articleGroup.Text = ""
            txt_articleGroup.Text = ""
            lbl_articleGroup_ID.Text = ""
            txt_povratna_naknada.Text = ""
            lbl_povratna_naknada.Text = ""


            lbl_opis.Text = ""
            txt_opis.Text = ""

            txt_index_color.Text = ""
            lbl_index_color.Text = ""
            lbl_index_color_nr.Text = ""
            ' An empty swatch takes the form's own background colour, so it blends in.
            lbl_index_color_color.BackColor = Me.BackColor

            txt_index_size.Text = ""
            lbl_index_size.Text = ""
            lbl_index_size_nr.Text = ""

            ' A cleared form shows the article as active, so a new article defaults to yes.
            lbl_artikal_aktivan.Text = mod_LANGUAGE.str_DA
            txt_artikal_aktivan.Text = mod_LANGUAGE.str_D

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("623434006" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Class
