''' <summary>
''' A read-only dialog that shows the licence details of a site and of its company, plus whether the
''' warehouse feature is on. The constructor builds the designer controls, sets the fixed caption
''' texts and applies skin styling. The value labels are filled only when the caller passes a
''' cls_settings_licence to SetData. Escape closes the dialog with Cancel and the on-screen button
''' closes it with OK. Each method catches its own exceptions and writes them to the error log under
''' its own numeric code, so a failure leaves the form partly set up instead of throwing.
''' </summary>
Public Class frm_Service_Info_LICENCA_Work

    'OBJ
    Dim CurObj As cls_settings_licence

    'CONSTRUCTOR
    Public Sub New()
        Try

            ' This call is required by the designer.
            InitializeComponent()
            ' Both calls work on controls created by InitializeComponent, so they must come after
            ' it.
            SetAllStaticStrings()
            Display_GUI()
            ' Add any initialization after the InitializeComponent() call.

        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller still gets a form object even
            ' if setup failed partway.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56107600" & vbNewLine & ex.ToString)
        End Try
    End Sub


    'KEY BOARD HANDLER
    Private Sub frm_Service_Info_Licenca_Work_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' Only Escape is handled here. Setting DialogResult closes a form shown with
            ' ShowDialog and returns Cancel to the caller.
            Select Case e.KeyCode

                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56107601" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'SET STRINGS
    Private Sub SetAllStaticStrings()
        Try

            ' The same string serves as both the window title and the header label.
            Me.Text = frm_lic_regInfo_REG_LICENCE_WORK
            lbl_main.Text = frm_lic_regInfo_REG_LICENCE_WORK
            lbl_stat_main_1.Text = frm_lic_stat_main_1
            lbl_stat_main_2.Text = frm_lic_stat_main_2
            lbl_stat_main_3.Text = frm_lic_stat_main_3

            'MAIN 1
            lbl_stat_1_1.Text = str_PT_TIP_OBJEKTA
            ' These are field captions for the site panel. The company panel below reuses the
            ' address, post code and place captions.
            lbl_stat_1_2.Text = str_PT_NAZIV_OBJEKTA
            lbl_stat_1_3.Text = str_PT_ADRESA_NAZIV
            lbl_stat_1_4.Text = str_PT_POSTA
            lbl_stat_1_5.Text = str_PT_ADRESA_BROJ
            lbl_stat_1_6.Text = str_PT_MJESTO_NAZIV

            'MAIN 2
            lbl_stat_2_1.Text = str_PT_NAZIV_TVRTKE
            lbl_stat_2_2.Text = str_PT_ADRESA_NAZIV
            lbl_stat_2_3.Text = str_PT_POSTA
            lbl_stat_2_4.Text = str_PT_VLASNIK
            lbl_stat_2_6.Text = str_PT_OIB
            lbl_stat_2_8.Text = str_PT_TEL
            lbl_stat_2_9.Text = str_PT_FAX
            lbl_stat_2_10.Text = str_PT_IBAN
            lbl_stat_2_11.Text = str_PT_ADRESA_BROJ
            lbl_stat_2_12.Text = str_PT_MJESTO_NAZIV

            'MAIN 3
            lbl_stat_3_7.Text = str_PT_SKLADISTE

            ' This label is shown only for the PC program type (see Display_GUI).
            lab_F_options.Text = frm_lic_Foption_EXIT_ONLY

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56107602" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'SET DATA from CONFIG
    Public Sub SetData(ByVal inObjLic As cls_settings_licence)
        Try
            ' The reference is kept but nothing else in this form reads it. If inObjLic is
            ' Nothing, the next member access throws, the exception is logged, and every value
            ' label keeps its previous text.
            CurObj = inObjLic

            'General Setup 3
            If CurObj.var_PROGRAM_USE_SKLADISTE = True Then

                'SKLADISTE BUSSINES CENTER
                lbl_skladiste.Text = str_D
                ' The text and colour together show the flag: str_D with the OK colour when the
                ' warehouse is used, str_N with the error colour when it is not.
                lbl_skladiste.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK

            Else

                lbl_skladiste.Text = str_N
                lbl_skladiste.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error

            End If


            'DATA MAIN 1
            lbl_tip_objekta.Text = CurObj.str_CONFIG_ObjectType.Replace("&", "&&")
            ' A Label that uses mnemonics treats a single & as an access-key marker and hides it.
            ' Doubling it, as in "A & B" becoming "A && B", makes it display literally. Only the
            ' site type, site name and company name get this treatment, so other fields show a
            ' lone & differently.
            lbl_naziv_objekta.Text = CurObj.str_CONFIG_ObjectName.Replace("&", "&&")
            lbl_adresa_objekta_naziv.Text = CurObj.str_CONFIG_ObjectAddress_Name
            lbl_adresa_objekta_broj.Text = CurObj.str_CONFIG_ObjectAddress_Broj
            lbl_postanski_broj_objekta.Text = CurObj.str_CONFIG_ObjectPlace_PostanskiBroj
            lbl_mjesto_objekta.Text = CurObj.str_CONFIG_ObjectPlace_Name


            'DATA MAIN 2
            lbl_naziv_tvrtke.Text = CurObj.str_CONFIG_CompanyName.Replace("&", "&&")
            lbl_adresa_tvrtke_naziv.Text = CurObj.str_CONFIG_CompanyAddress_Name
            lbl_adresa_tvrtke_broj.Text = CurObj.str_CONFIG_CompanyAddress_Broj
            lbl_postanski_broj_tvrtke.Text = CurObj.str_CONFIG_CompanyPlace_PostanskiBroj
            lbl_mjesto_tvrtke.Text = CurObj.str_CONFIG_CompanyPlace_Name
            lbl_vlasnik.Text = CurObj.str_CONFIG_CompanyDirector
            lbl_oib.Text = CurObj.str_CONFIG_CompanyOIB
            lbl_IBAN.Text = CurObj.str_CONFIG_CompanyIBAN
            lbl_tel.Text = CurObj.str_CONFIG_CompanyTel
            lbl_fax.Text = CurObj.str_CONFIG_CompanyFax

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56107603" & vbNewLine & ex.ToString)
        End Try

    End Sub

    'DISPLAY GUI
    Public Sub Display_GUI()
        Try

            ' All colours and fonts come from the shared skin helpers, so the form follows the
            ' active skin instead of designer settings.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'LABELS
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_main_3)

            ' Three style tiers are applied: section headers, field captions and value labels.
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_2)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_3)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_4)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_5)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_1_6)

            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_1)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_2)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_3)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_4)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_6)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_8)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_9)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_10)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_11)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_2_12)

            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_stat_3_7)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_tip_objekta)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_naziv_objekta)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_objekta_naziv)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_objekta_broj)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_postanski_broj_objekta)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_mjesto_objekta)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_naziv_tvrtke)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_tvrtke_naziv)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_adresa_tvrtke_broj)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_postanski_broj_tvrtke)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_mjesto_tvrtke)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_vlasnik)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_oib)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_IBAN)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_tel)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_fax)

            'LABELS option
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            'F BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            ' The program type is read from the global configuration rather than CurObj, so this
            ' works before SetData has run. The PC type shows the F-key hint and hides the button;
            ' any other type shows the button instead.
            If mod_CONFIGURATION.varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.lab_F_options.Visible = True
                Me.UltraButton_Cancel.Visible = False
            Else
                lab_F_options.Visible = False
                Me.UltraButton_Cancel.Visible = True
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56107604" & vbNewLine & ex.ToString)
        End Try
    End Sub
    'BUTTON APPEARENCE - SET TEXT DISPLAY
    Private Sub UltraButton_All_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try


            ' The handler is attached only to UltraButton_Cancel, so the cast holds. Matching on
            ' Name lets more buttons share this handler later.
            Dim CurButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Select Case CurButton.Name


                Case "UltraButton_Cancel"
                    ' The button returns OK while Escape returns Cancel, so a caller that checks
                    ' the result sees different outcomes for the two ways of closing.
                    Me.DialogResult = Windows.Forms.DialogResult.OK


            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56107605" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
