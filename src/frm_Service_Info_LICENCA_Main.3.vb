' Shows and edits one licence record on a form. SetData stores a cls_settings_licence in CurObj
' and copies it into paired text boxes (edit mode) and labels (read-only mode). The two visibility
' methods then pick which member of each pair, and which date controls, are shown, based on
' lbl_korisnik_type_int, lbl_licenca_type_int and enum_FormMode. Get_NewObject goes the other way:
' it reads the text boxes, the integer labels and the date combos back into a fresh object and
' normalises their casing. The integer labels are the shared state. SetData writes them, and the
' visibility methods and Get_NewObject parse them, so SetData must run first.
Partial Public Class frm_Service_Info_LICENCA_Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills every control from the given record and keeps it in CurObj. Each field is written to
    ''' both its text box and its label, so switching enum_FormMode only changes visibility and
    ''' needs no reload. The two visibility calls at the end read labels set here, so they must stay
    ''' last.
    ''' </summary>
    Public Sub SetData(ByVal inObjLic As cls_settings_licence)
        Try
            Me.CurObj = inObjLic

            ' When an enum index is 0, its text is blanked on CurObj itself and not only on
            ' screen, so the labels below show nothing instead of a leftover description.
            If Me.CurObj.var_PROGRAM_TYPE_ENUM = 0 Then Me.CurObj.var_PROGRAM_TYPE_TEXT = ""
            If Me.CurObj.var_PROGRAM_KORISNIK_TYPE_ENUM = 0 Then Me.CurObj.var_PROGRAM_KORISNIK_TYPE_TEXT = ""

            Me.lbl_program_type.Text = Me.CurObj.var_PROGRAM_TYPE_TEXT
            Me.txt_program_type.Text = Me.CurObj.var_PROGRAM_TYPE_TEXT
            ' The integer goes into a label's Text through implicit conversion. Get_NewObject and
            ' the visibility methods later parse this label back to a number.
            Me.lbl_program_type_int.Text = CInt(Me.CurObj.var_PROGRAM_TYPE_ENUM)

            Me.txt_korisnik_type.Text = Me.CurObj.var_PROGRAM_KORISNIK_TYPE_TEXT
            Me.lbl_korisnik_type.Text = Me.CurObj.var_PROGRAM_KORISNIK_TYPE_TEXT
            Me.lbl_korisnik_type_int.Text = CInt(Me.CurObj.var_PROGRAM_KORISNIK_TYPE_ENUM)

            ' Both 0 and -1 show as an empty ID. Get_NewObject sets v_ID to -1, so a record built
            ' by this form and then shown again has a blank ID label.
            If Me.CurObj.v_ID = 0 Or Me.CurObj.v_ID = -1 Then
                Me.lbl_lic_ID.Text = ""
            Else
                Me.lbl_lic_ID.Text = Me.CurObj.v_ID
            End If

            Me.lbl_admin_name.Text = Me.CurObj.var_Distributer_Osoba
            ' The distributor OIB is passed through mod_public_Get_StarsPasswordString before
            ' display rather than shown as stored.
            Me.lbl_admin_oib.Text = mod_public_Get_StarsPasswordString(Me.CurObj.var_Distributer_OIB)

            ' The machine's own HW_ID_Short is shown next to the calculated ID stored on the
            ' record, so the two can be compared on screen.
            Me.lbl_main_hardware_ID.Text = HW_ID_Short
            Me.lbl_calc_hardware_ID.Text = Me.CurObj.var_MAIN_HW_ID_CALCULATED

            Me.lbl_activation_code.Text = Me.CurObj.var_MAIN_ACTIVATION_CODE
            Me.lbl_datum_registracije.Text = Me.CurObj.var_MAIN_REGISTRATION_DATE

            Me.lbl_program_status.Text = Me.CurObj.var_PROGRAM_STATUS_TEXT

            Me.txt_licenca_type.Text = Me.CurObj.var_LIC_TYPE_TEXT
            Me.lbl_licenca_type.Text = Me.CurObj.var_LIC_TYPE_TEXT
            Me.lbl_licenca_type_int.Text = CInt(Me.CurObj.var_LIC_TYPE_ENUM)

            Me.txt_licenca_type.Text = Me.CurObj.var_LIC_TYPE_TEXT
            Me.lbl_licenca_type.Text = Me.CurObj.var_LIC_TYPE_TEXT
            Me.lbl_licenca_type_int.Text = CInt(Me.CurObj.var_LIC_TYPE_ENUM)

            ' Undated types blank the date labels. The calendar combos are still preset to 1
            ' January and 31 December of the current year, so Get_NewObject reads that range if
            ' the type text is later changed to a dated type.
            If Me.CurObj.var_LIC_TYPE_ENUM = Enum_Lic_Type.TRAJNO Then
                Me.lbl_licenca_start.Text = ""
                Me.lbl_licenca_end.Text = ""
                Me.UltraCalCombo_Datum_Lic_START.Value = New Date(Now.Year, 1, 1)
                Me.UltraCalCombo_Datum_Lic_END.Value = New Date(Now.Year, 12, 31)

            ElseIf Me.CurObj.var_LIC_TYPE_ENUM = Enum_Lic_Type.NEREGISTRIRANO Then

                ' An unregistered record is displayed as TRAJNO. The integer label becomes 1 and
                ' the text becomes str_TRAJNO. Get_NewObject matches on that text and builds a
                ' TRAJNO object, and TipLicence_Set_Visible_Based_Of_Params follows whichever
                ' licence type has the value 1.
                Me.lbl_licenca_type_int.Text = 1
                Me.txt_licenca_type.Text = str_TRAJNO
                Me.lbl_licenca_type.Text = str_TRAJNO

                Me.lbl_licenca_start.Text = ""
                Me.lbl_licenca_end.Text = ""

                Me.UltraCalCombo_Datum_Lic_START.Value = New Date(Now.Year, 1, 1)
                Me.UltraCalCombo_Datum_Lic_END.Value = New Date(Now.Year, 12, 31)

            Else

                ' Dated types show their dates as day.month.year in the labels, for example 05.03
                ' followed by the year, and load the same values into the combos used in edit
                ' mode.
                Me.lbl_licenca_start.Text = Me.CurObj.var_LIC_DATE_START.ToString("dd.MM.yyyy")
                Me.lbl_licenca_end.Text = Me.CurObj.var_LIC_DATE_END.ToString("dd.MM.yyyy")

                Me.UltraCalCombo_Datum_Lic_START.Value = Me.CurObj.var_LIC_DATE_START
                Me.UltraCalCombo_Datum_Lic_END.Value = Me.CurObj.var_LIC_DATE_END
            End If

            ' str_D and str_N are written to both the text box and the label. Get_NewObject
            ' compares the trimmed text box against str_D, so any other text saves as False. The
            ' label colour uses the skin's OK or Error colour.
            If Me.CurObj.var_PROGRAM_USE_SKLADISTE = True Then
                Me.txt_skladiste.Text = str_D
                Me.lbl_skladiste.Text = str_D
                Me.lbl_skladiste.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                Me.txt_skladiste.Text = str_N
                Me.lbl_skladiste.Text = str_N
                Me.lbl_skladiste.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If

            If Me.CurObj.var_ADD_DEMO = True Then
                Me.lbl_add_demo_licenca.Text = str_D
                Me.txt_add_demo_licenca.Text = str_D
                Me.lbl_add_demo_licenca.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            Else
                Me.lbl_add_demo_licenca.Text = str_N
                Me.txt_add_demo_licenca.Text = str_N
                Me.lbl_add_demo_licenca.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If

            '-------------------------------------DETALJI OBJEKTA---------------------------------------------------
            Me.txt_tip_objekta.Text = Me.CurObj.str_CONFIG_ObjectType
            ' WinForms labels treat a single ampersand as a mnemonic prefix, so it is doubled here
            ' to display literally. Text boxes get the raw value.
            Me.lbl_tip_objekta.Text = Me.CurObj.str_CONFIG_ObjectType.Replace("&", "&&")

            Me.txt_naziv_objekta.Text = Me.CurObj.str_CONFIG_ObjectName
            Me.lbl_naziv_objekta.Text = Me.CurObj.str_CONFIG_ObjectName.Replace("&", "&&")

            Me.txt_adresa_objekta_naziv.Text = Me.CurObj.str_CONFIG_ObjectAddress_Name
            Me.lbl_adresa_objekta_naziv.Text = Me.CurObj.str_CONFIG_ObjectAddress_Name

            Me.txt_adresa_objekta_broj.Text = Me.CurObj.str_CONFIG_ObjectAddress_Broj
            Me.lbl_adresa_objekta_broj.Text = Me.CurObj.str_CONFIG_ObjectAddress_Broj

            Me.txt_postanski_broj_objekta.Text = Me.CurObj.str_CONFIG_ObjectPlace_PostanskiBroj
            Me.lbl_postanski_broj_objekta.Text = Me.CurObj.str_CONFIG_ObjectPlace_PostanskiBroj

            Me.txt_mjesto_objekta.Text = Me.CurObj.str_CONFIG_ObjectPlace_Name
            Me.lbl_mjesto_objekta.Text = Me.CurObj.str_CONFIG_ObjectPlace_Name
            '-------------------------------------DETALJI OBJEKTA---------------------------------------------------

            '-------------------------------------DETALJI TVRTKE---------------------------------------------------
            Me.txt_naziv_tvrtke.Text = Me.CurObj.str_CONFIG_CompanyName
            ' Same ampersand doubling as for the object name. The other company labels get the raw
            ' text.
            Me.lbl_naziv_tvrtke.Text = Me.CurObj.str_CONFIG_CompanyName.Replace("&", "&&")

            Me.txt_adresa_tvrtke_naziv.Text = Me.CurObj.str_CONFIG_CompanyAddress_Name
            Me.lbl_adresa_tvrtke_naziv.Text = Me.CurObj.str_CONFIG_CompanyAddress_Name

            Me.txt_adresa_tvrtke_broj.Text = Me.CurObj.str_CONFIG_CompanyAddress_Broj
            Me.lbl_adresa_tvrtke_broj.Text = Me.CurObj.str_CONFIG_CompanyAddress_Broj

            Me.txt_postanski_broj_tvrtke.Text = Me.CurObj.str_CONFIG_CompanyPlace_PostanskiBroj
            Me.lbl_postanski_broj_tvrtke.Text = Me.CurObj.str_CONFIG_CompanyPlace_PostanskiBroj

            Me.txt_mjesto_tvrtke.Text = Me.CurObj.str_CONFIG_CompanyPlace_Name
            Me.lbl_mjesto_tvrtke.Text = Me.CurObj.str_CONFIG_CompanyPlace_Name

            Me.txt_vlasnik.Text = Me.CurObj.str_CONFIG_CompanyDirector
            Me.lbl_vlasnik.Text = Me.CurObj.str_CONFIG_CompanyDirector

            Me.txt_oib.Text = Me.CurObj.str_CONFIG_CompanyOIB
            Me.lbl_oib.Text = Me.CurObj.str_CONFIG_CompanyOIB

            Me.txt_IBAN.Text = Me.CurObj.str_CONFIG_CompanyIBAN
            Me.lbl_IBAN.Text = Me.CurObj.str_CONFIG_CompanyIBAN

            Me.txt_tel.Text = Me.CurObj.str_CONFIG_CompanyTel
            Me.lbl_tel.Text = Me.CurObj.str_CONFIG_CompanyTel

            Me.txt_fax.Text = Me.CurObj.str_CONFIG_CompanyFax
            Me.lbl_fax.Text = Me.CurObj.str_CONFIG_CompanyFax

            Me.txt_kontakt_osoba.Text = Me.CurObj.str_CONFIG_Kontakt_Name
            Me.lbl_kontakt_osoba.Text = Me.CurObj.str_CONFIG_Kontakt_Name

            Me.txt_kontakt_mob.Text = Me.CurObj.str_CONFIG_Kontakt_Mob
            Me.lbl_kontakt_mob.Text = Me.CurObj.str_CONFIG_Kontakt_Mob

            Me.txt_kontakt_email.Text = Me.CurObj.str_CONFIG_Kontakt_Email
            Me.lbl_kontakt_email.Text = Me.CurObj.str_CONFIG_Kontakt_Email

            ' The note box always starts empty and is not loaded from the record, so Get_NewObject
            ' only carries a note typed in this session.
            Me.txt_napomena.Text = ""
            '---------------------------------------------------------------------------------------------------

            Select Case Me.CurObj.var_LIC_TYPE_ENUM
                ' Only the four listed licence types set the headline. Any other value leaves
                ' lbl_main with its previous text and colour.
                Case Is = Enum_Lic_Type.NEREGISTRIRANO

                    Me.lbl_main.Text = frm_lic_regInfo_REG_NOT_OK
                    Me.lbl_main.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error

                Case Is = Enum_Lic_Type.TRAJNO
                    Me.lbl_main.Text = frm_lic_regInfo_REG_OK
                    Me.lbl_main.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK

                Case Is = Enum_Lic_Type.SEZONSKI
                    Me.lbl_main.Text = frm_lic_regInfo_REG_OK
                    Me.lbl_main.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK

                Case Is = Enum_Lic_Type.NAJAM
                    Me.lbl_main.Text = frm_lic_regInfo_REG_OK
                    Me.lbl_main.ForeColor = ObjSkin_FORMS.Form_ForeColor_OK
            End Select

            '--------------------------------------------------------------------------------------------------------------
            Call Detalji_Objekta_Set_Visible_Based_Of_Program_User()
            ' Both visibility methods read the integer labels written above, so they show the
            ' state of the record just loaded.
            Call TipLicence_Set_Visible_Based_Of_Params()
            '--------------------------------------------------------------------------------------------------------------

        Catch ex As Exception
            ' Any exception is logged with its numeric tag and swallowed. Controls after the
            ' failing line keep their previous contents, and CurObj is already replaced.
            Call mod_log_ErrorFileWrite("56007604" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a new record from the current control values rather than from CurObj. It has no error
    ''' handler, so a non-numeric integer label or an unconvertible combo value throws to the
    ''' caller.
    ''' </summary>
    Private Function Get_NewObject() As cls_settings_licence
        Dim objNew As New cls_settings_licence

        ' -1 marks the record as having no stored ID yet, which SetData displays as a blank ID.
        objNew.v_ID = -1

        objNew.var_Distributer_ID = -1
        objNew.var_Distributer_Osoba = ""
        objNew.var_Distributer_Tvrtka = ""
        objNew.var_Distributer_OIB = ""
        objNew.var_Distributer_Password = ""

        objNew.var_MAIN_HW_ID_CALCULATED = ""
        objNew.var_MAIN_ACTIVATION_CODE = ""
        ' Activation data is empty, the registration date is the moment of the call and the status
        ' is NEAKTIVNO, so the result always starts inactive.
        objNew.var_MAIN_REGISTRATION_DATE = Now
        objNew.var_MAIN_PROGRAM_TEXT = str_MALOPRODAJA

        ' The enum is first parsed from the integer label and then overwritten below when the type
        ' text matches a known name. If the text matches none of the three, the parsed value stays
        ' and the dates are not set here.
        objNew.var_LIC_TYPE_ENUM = CType(lbl_licenca_type_int.Text, Enum_Lic_Type)
        objNew.var_LIC_TYPE_TEXT = Me.txt_licenca_type.Text

        ' Text takes precedence: a record shown as NEREGISTRIRANO carries str_TRAJNO in this box,
        ' so it comes back as TRAJNO with its dates set to Nothing.
        If objNew.var_LIC_TYPE_TEXT = str_TRAJNO Then
            objNew.var_LIC_TYPE_ENUM = Enum_Lic_Type.TRAJNO
            objNew.var_LIC_DATE_START = Nothing
            objNew.var_LIC_DATE_END = Nothing

        ElseIf objNew.var_LIC_TYPE_TEXT = str_SEZONSKI Then
            objNew.var_LIC_TYPE_ENUM = Enum_Lic_Type.SEZONSKI
            ' Dated types take their range from the combos. Those combos hold either the record's
            ' dates or the current-year default set in SetData.
            objNew.var_LIC_DATE_START = CDate(Me.UltraCalCombo_Datum_Lic_START.Value)
            objNew.var_LIC_DATE_END = CDate(Me.UltraCalCombo_Datum_Lic_END.Value)

        ElseIf objNew.var_LIC_TYPE_TEXT = str_NAJAM Then
            objNew.var_LIC_TYPE_ENUM = Enum_Lic_Type.NAJAM
            objNew.var_LIC_DATE_START = CDate(Me.UltraCalCombo_Datum_Lic_START.Value)
            objNew.var_LIC_DATE_END = CDate(Me.UltraCalCombo_Datum_Lic_END.Value)

        End If

        objNew.var_PROGRAM_STATUS_ENUM = Enum_PROGRAM_STATUS.NEAKTIVNO
        objNew.var_PROGRAM_STATUS_TEXT = str_NEAKTIVNO

        ' The program type text is looked up again from the parsed index. The user type text is
        ' copied as typed from its text box.
        objNew.var_PROGRAM_TYPE_ENUM = CInt(lbl_program_type_int.Text.Trim)
        objNew.var_PROGRAM_TYPE_TEXT = mod_master_Get_Description_By_Index_PROGRAM_TYPE(objNew.var_PROGRAM_TYPE_ENUM)
        objNew.var_PROGRAM_KORISNIK_TYPE_ENUM = CInt(lbl_korisnik_type_int.Text.Trim)
        objNew.var_PROGRAM_KORISNIK_TYPE_TEXT = txt_korisnik_type.Text.Trim
        objNew.var_PROGRAM_VERZIJA_TEXT = varConfig_Version_PROGRAM.Get_Version_String

        If Me.txt_skladiste.Text.Trim = str_D Then
            objNew.var_PROGRAM_USE_SKLADISTE = True
        Else
            objNew.var_PROGRAM_USE_SKLADISTE = False
        End If

        ' mod_public_Get_Licenca_Program_Include_Text gets the object as built so far, with
        ' program type, user type and warehouse flag already set. ADD_DEMO and the object and
        ' company fields are assigned after this call.
        objNew.var_PROGRAM_INCLUDE_TEXT = mod_public_Get_Licenca_Program_Include_Text(objNew)

        ' Same rule as the warehouse flag: only text equal to str_D after trimming gives True.
        If Me.txt_add_demo_licenca.Text.Trim = str_D Then
            objNew.var_ADD_DEMO = True
        Else
            objNew.var_ADD_DEMO = False
        End If

        ' Every user type except KNJIGOVODSTVO keeps the object fields. That type gets empty
        ' strings, matching the visibility method, which hides every object control when the user
        ' type value is 3.
        If objNew.var_PROGRAM_KORISNIK_TYPE_ENUM <> Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
            objNew.str_CONFIG_ObjectType = Me.txt_tip_objekta.Text.Trim
            objNew.str_CONFIG_ObjectName = Me.txt_naziv_objekta.Text.Trim
            objNew.str_CONFIG_ObjectAddress_Name = Me.txt_adresa_objekta_naziv.Text.Trim
            objNew.str_CONFIG_ObjectAddress_Broj = Me.txt_adresa_objekta_broj.Text.Trim
            objNew.str_CONFIG_ObjectPlace_PostanskiBroj = Me.txt_postanski_broj_objekta.Text.Trim
            objNew.str_CONFIG_ObjectPlace_Name = Me.txt_mjesto_objekta.Text.Trim

            ' Normalisation: the object type gets a capital first letter, while name, house number
            ' and place are fully uppercased, so " split " becomes "SPLIT". Street name and postal
            ' number are only trimmed.
            objNew.str_CONFIG_ObjectType = mod_public_Get_String_UppercaseFirstLetter(objNew.str_CONFIG_ObjectType)
            objNew.str_CONFIG_ObjectName = objNew.str_CONFIG_ObjectName.ToUpper
            objNew.str_CONFIG_ObjectAddress_Broj = objNew.str_CONFIG_ObjectAddress_Broj.ToUpper
            objNew.str_CONFIG_ObjectPlace_Name = objNew.str_CONFIG_ObjectPlace_Name.ToUpper
        Else
            objNew.str_CONFIG_ObjectType = ""
            objNew.str_CONFIG_ObjectName = ""
            objNew.str_CONFIG_ObjectAddress_Name = ""
            objNew.str_CONFIG_ObjectAddress_Broj = ""
            objNew.str_CONFIG_ObjectPlace_PostanskiBroj = ""
            objNew.str_CONFIG_ObjectPlace_Name = ""
        End If

        objNew.str_CONFIG_CompanyName = Me.txt_naziv_tvrtke.Text.Trim
        objNew.str_CONFIG_CompanyAddress_Name = Me.txt_adresa_tvrtke_naziv.Text.Trim
        objNew.str_CONFIG_CompanyAddress_Broj = Me.txt_adresa_tvrtke_broj.Text.Trim
        objNew.str_CONFIG_CompanyPlace_PostanskiBroj = Me.txt_postanski_broj_tvrtke.Text.Trim
        objNew.str_CONFIG_CompanyPlace_Name = Me.txt_mjesto_tvrtke.Text.Trim
        objNew.str_CONFIG_CompanyDirector = Me.txt_vlasnik.Text.Trim
        objNew.str_CONFIG_CompanyOIB = Me.txt_oib.Text.Trim
        objNew.str_CONFIG_CompanyIBAN = Me.txt_IBAN.Text.Trim
        objNew.str_CONFIG_CompanyTel = Me.txt_tel.Text.Trim
        objNew.str_CONFIG_CompanyFax = Me.txt_fax.Text.Trim

        ' Company house number and place are uppercased and the director gets every word
        ' capitalised. The company name, OIB, IBAN and phone numbers stay as typed after trimming.
        objNew.str_CONFIG_CompanyAddress_Broj = objNew.str_CONFIG_CompanyAddress_Broj.ToUpper
        objNew.str_CONFIG_CompanyPlace_Name = objNew.str_CONFIG_CompanyPlace_Name.ToUpper
        objNew.str_CONFIG_CompanyDirector = mod_public_Get_String_Uppercase_EveryWord(objNew.str_CONFIG_CompanyDirector)

        objNew.str_CONFIG_Kontakt_Name = Me.txt_kontakt_osoba.Text.Trim
        objNew.str_CONFIG_Kontakt_Mob = Me.txt_kontakt_mob.Text.Trim
        objNew.str_CONFIG_Kontakt_Email = Me.txt_kontakt_email.Text.Trim

        objNew.str_CONFIG_Napomena = Me.txt_napomena.Text.Trim
        ' The function's result is assigned through its own name.
        Get_NewObject = objNew
    End Function


#Region "SET VISIBLE AND INVISIBLE"

    ''' <summary>
    ''' Hides the licence detail labels (ID, administrator, hardware IDs, dates, activation code)
    ''' and never shows them again. Errors are logged and swallowed.
    ''' </summary>
    Public Sub Detalji_Licence_Set_Unvisible()
        Try
            Me.lbl_lic_ID.Visible = False
            Me.lbl_admin_name.Visible = False
            Me.lbl_admin_oib.Visible = False
            Me.lbl_main_hardware_ID.Visible = False
            Me.lbl_calc_hardware_ID.Visible = False
            Me.lbl_datum_registracije.Visible = False
            Me.lbl_activation_code.Visible = False
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("56007642" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses between text boxes and labels for the object fields. The choice uses the user type
    ''' parsed from lbl_korisnik_type_int, so it must run after that label is set.
    ''' </summary>
    Public Sub Detalji_Objekta_Set_Visible_Based_Of_Program_User()
        Try
            ' Values 1, 2 and any unlisted value share one rule: text boxes in VIEW_EDIT and
            ' labels in VIEW_READONLY. Only 3 hides all twelve controls regardless of mode. Any
            ' other form mode leaves visibility unchanged.
            Select Case mod_convert_data_STRING_To_INTEGER(Me.lbl_korisnik_type_int.Text.Trim)
                Case Is = 1 'maloprodaja
                    Select Case Me.enum_FormMode
                        Case Is = Enum_DialogMode.VIEW_EDIT
                            Me.txt_tip_objekta.Visible = True
                            Me.txt_naziv_objekta.Visible = True
                            Me.txt_adresa_objekta_naziv.Visible = True
                            Me.txt_adresa_objekta_broj.Visible = True
                            Me.txt_postanski_broj_objekta.Visible = True
                            Me.txt_mjesto_objekta.Visible = True

                            Me.lbl_tip_objekta.Visible = False
                            Me.lbl_naziv_objekta.Visible = False
                            Me.lbl_adresa_objekta_naziv.Visible = False
                            Me.lbl_adresa_objekta_broj.Visible = False
                            Me.lbl_postanski_broj_objekta.Visible = False
                            Me.lbl_mjesto_objekta.Visible = False

                        Case Is = Enum_DialogMode.VIEW_READONLY
                            Me.txt_tip_objekta.Visible = False
                            Me.txt_naziv_objekta.Visible = False
                            Me.txt_adresa_objekta_naziv.Visible = False
                            Me.txt_adresa_objekta_broj.Visible = False
                            Me.txt_postanski_broj_objekta.Visible = False
                            Me.txt_mjesto_objekta.Visible = False

                            Me.lbl_tip_objekta.Visible = True
                            Me.lbl_naziv_objekta.Visible = True
                            Me.lbl_adresa_objekta_naziv.Visible = True
                            Me.lbl_adresa_objekta_broj.Visible = True
                            Me.lbl_postanski_broj_objekta.Visible = True
                            Me.lbl_mjesto_objekta.Visible = True

                    End Select
                    '----------------------------------------------------------------------------------------------------------------------------
                Case Is = 2 'veleprodaja
                    Select Case Me.enum_FormMode
                        Case Is = Enum_DialogMode.VIEW_EDIT
                            Me.txt_tip_objekta.Visible = True
                            Me.txt_naziv_objekta.Visible = True
                            Me.txt_adresa_objekta_naziv.Visible = True
                            Me.txt_adresa_objekta_broj.Visible = True
                            Me.txt_postanski_broj_objekta.Visible = True
                            Me.txt_mjesto_objekta.Visible = True

                            Me.lbl_tip_objekta.Visible = False
                            Me.lbl_naziv_objekta.Visible = False
                            Me.lbl_adresa_objekta_naziv.Visible = False
                            Me.lbl_adresa_objekta_broj.Visible = False
                            Me.lbl_postanski_broj_objekta.Visible = False
                            Me.lbl_mjesto_objekta.Visible = False

                        Case Is = Enum_DialogMode.VIEW_READONLY
                            Me.txt_tip_objekta.Visible = False
                            Me.txt_naziv_objekta.Visible = False
                            Me.txt_adresa_objekta_naziv.Visible = False
                            Me.txt_adresa_objekta_broj.Visible = False
                            Me.txt_postanski_broj_objekta.Visible = False
                            Me.txt_mjesto_objekta.Visible = False

                            Me.lbl_tip_objekta.Visible = True
                            Me.lbl_naziv_objekta.Visible = True
                            Me.lbl_adresa_objekta_naziv.Visible = True
                            Me.lbl_adresa_objekta_broj.Visible = True
                            Me.lbl_postanski_broj_objekta.Visible = True
                            Me.lbl_mjesto_objekta.Visible = True

                    End Select
                    '----------------------------------------------------------------------------------------------------------------------------
                Case Is = 3 'knjigovodstvo
                    ' No mode check here, so the object fields stay hidden even in edit mode.
                    Me.txt_tip_objekta.Visible = False
                    Me.txt_naziv_objekta.Visible = False
                    Me.txt_adresa_objekta_naziv.Visible = False
                    Me.txt_adresa_objekta_broj.Visible = False
                    Me.txt_postanski_broj_objekta.Visible = False
                    Me.txt_mjesto_objekta.Visible = False

                    Me.lbl_tip_objekta.Visible = False
                    Me.lbl_naziv_objekta.Visible = False
                    Me.lbl_adresa_objekta_naziv.Visible = False
                    Me.lbl_adresa_objekta_broj.Visible = False
                    Me.lbl_postanski_broj_objekta.Visible = False
                    Me.lbl_mjesto_objekta.Visible = False
                    '----------------------------------------------------------------------------------------------------------------------------
                Case Else
                    Select Case Me.enum_FormMode
                        Case Is = Enum_DialogMode.VIEW_EDIT
                            Me.txt_tip_objekta.Visible = True
                            Me.txt_naziv_objekta.Visible = True
                            Me.txt_adresa_objekta_naziv.Visible = True
                            Me.txt_adresa_objekta_broj.Visible = True
                            Me.txt_postanski_broj_objekta.Visible = True
                            Me.txt_mjesto_objekta.Visible = True

                            Me.lbl_tip_objekta.Visible = False
                            Me.lbl_naziv_objekta.Visible = False
                            Me.lbl_adresa_objekta_naziv.Visible = False
                            Me.lbl_adresa_objekta_broj.Visible = False
                            Me.lbl_postanski_broj_objekta.Visible = False
                            Me.lbl_mjesto_objekta.Visible = False

                        Case Is = Enum_DialogMode.VIEW_READONLY
                            Me.txt_tip_objekta.Visible = False
                            Me.txt_naziv_objekta.Visible = False
                            Me.txt_adresa_objekta_naziv.Visible = False
                            Me.txt_adresa_objekta_broj.Visible = False
                            Me.txt_postanski_broj_objekta.Visible = False
                            Me.txt_mjesto_objekta.Visible = False

                            Me.lbl_tip_objekta.Visible = True
                            Me.lbl_naziv_objekta.Visible = True
                            Me.lbl_adresa_objekta_naziv.Visible = True
                            Me.lbl_adresa_objekta_broj.Visible = True
                            Me.lbl_postanski_broj_objekta.Visible = True
                            Me.lbl_mjesto_objekta.Visible = True

                    End Select

            End Select
        Catch ex As Exception
            ' Failures are logged with a numeric tag and swallowed, leaving some controls possibly
            ' half switched.
            Call mod_log_ErrorFileWrite("56337642" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the licence date controls for the type parsed from lbl_licenca_type_int. A
    ''' value that matches no listed type leaves every control as it was.
    ''' </summary>
    Public Sub TipLicence_Set_Visible_Based_Of_Params()
        Try
            Select Case mod_convert_data_STRING_To_INTEGER(Me.lbl_licenca_type_int.Text.Trim)
                ' The two undated types hide all date controls in both modes, so the preset combo
                ' range in SetData is never visible for them.
                Case Is = Enum_Lic_Type.NEREGISTRIRANO
                    Me.lbl_stat_10_1.Visible = False
                    Me.lbl_stat_10_2.Visible = False
                    Me.lbl_licenca_start.Visible = False
                    Me.lbl_licenca_end.Visible = False
                    Me.UltraCalCombo_Datum_Lic_START.Visible = False
                    Me.UltraCalCombo_Datum_Lic_END.Visible = False


                Case Is = Enum_Lic_Type.TRAJNO 'TRAJNO
                    Me.lbl_stat_10_1.Visible = False
                    Me.lbl_stat_10_2.Visible = False
                    Me.lbl_licenca_start.Visible = False
                    Me.lbl_licenca_end.Visible = False
                    Me.UltraCalCombo_Datum_Lic_START.Visible = False
                    Me.UltraCalCombo_Datum_Lic_END.Visible = False

                ' Dated types show lbl_stat_10_1 and lbl_stat_10_2 in both modes. The date pickers
                ' appear in VIEW_EDIT and the formatted date labels in VIEW_READONLY, never both
                ' at once.
                Case Is = Enum_Lic_Type.SEZONSKI
                    Select Case Me.enum_FormMode
                        Case Is = Enum_DialogMode.VIEW_EDIT
                            Me.lbl_stat_10_1.Visible = True
                            Me.lbl_stat_10_2.Visible = True
                            Me.lbl_licenca_start.Visible = False
                            Me.lbl_licenca_end.Visible = False
                            Me.UltraCalCombo_Datum_Lic_START.Visible = True
                            Me.UltraCalCombo_Datum_Lic_END.Visible = True

                        Case Is = Enum_DialogMode.VIEW_READONLY
                            Me.lbl_stat_10_1.Visible = True
                            Me.lbl_stat_10_2.Visible = True
                            Me.lbl_licenca_start.Visible = True
                            Me.lbl_licenca_end.Visible = True
                            Me.UltraCalCombo_Datum_Lic_START.Visible = False
                            Me.UltraCalCombo_Datum_Lic_END.Visible = False
                    End Select

                ' Same layout as the seasonal case, so both dated types look identical on the
                ' form.
                Case Is = Enum_Lic_Type.NAJAM
                    Select Case Me.enum_FormMode
                        Case Is = Enum_DialogMode.VIEW_EDIT
                            Me.lbl_stat_10_1.Visible = True
                            Me.lbl_stat_10_2.Visible = True
                            Me.lbl_licenca_start.Visible = False
                            Me.lbl_licenca_end.Visible = False
                            Me.UltraCalCombo_Datum_Lic_START.Visible = True
                            Me.UltraCalCombo_Datum_Lic_END.Visible = True

                        Case Is = Enum_DialogMode.VIEW_READONLY
                            Me.lbl_stat_10_1.Visible = True
                            Me.lbl_stat_10_2.Visible = True
                            Me.lbl_licenca_start.Visible = True
                            Me.lbl_licenca_end.Visible = True
                            Me.UltraCalCombo_Datum_Lic_START.Visible = False
                            Me.UltraCalCombo_Datum_Lic_END.Visible = False
                    End Select

            End Select
        Catch ex As Exception
            ' Logged with the same numeric tag as the object visibility method and swallowed.
            Call mod_log_ErrorFileWrite("56337642" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


End Class
