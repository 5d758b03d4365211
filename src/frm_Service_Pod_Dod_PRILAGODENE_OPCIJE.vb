' Shows which of four configurable option slots is bound to which action, and lets the user rebind
' any slot and save the change at once. SetData stores the options object in CurObj and maps each
' slot's enum value to a caption label. F6–F9, or the four buttons, start the matching StartOption
' method. That method opens the shared list-selection form over a lazily built option table,
' writes the chosen Index into that slot of CurObj, redraws every label, and serializes the object
' to the custom-options config file. SetData must run before any StartOption call, because those
' methods write through CurObj.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Public Class frm_Service_Pod_Dod_PRILAGODENE_OPCIJE
    ''' <summary>
    ''' Options object being edited; set only by SetData. The StartOption methods change one slot on
    ''' it, then assign it to varConfig_CUSTOM_OPTIONS before saving.
    ''' </summary>
    Dim CurObj As cls_settings_custom_options
    ''' <summary>
    ''' Option table offered in the selection dialog. It is built on the first StartOption call of
    ''' any slot and reused by later calls on this form instance.
    ''' </summary>
    Dim CustomOption_List As cls_osn__LIST

    ''' <summary>
    ''' Styling runs before the captions are set. The four lab_opcija labels stay unset until
    ''' SetData is called. An exception is logged with its numeric prefix, and the form is still
    ''' constructed.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            Me.InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("14452500" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Escape sets DialogResult to Cancel, which closes the form when it was shown with ShowDialog.
    ''' F6 to F9 map to slots 1 to 4 in order, the same slots the four buttons reach. In PC mode,
    ''' where Display_GUI hides the buttons, these keys are the form's only way to change a slot.
    ''' </summary>
    Private Sub frm_Service_Pod_Rada_Custom_Options_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If (e.KeyCode = Keys.Escape) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            ElseIf (e.KeyCode = Keys.F6) Then
                StartOption_OPCIJA_1()
            ElseIf (e.KeyCode = Keys.F7) Then
                StartOption_OPCIJA_2()
            ElseIf (e.KeyCode = Keys.F8) Then
                StartOption_OPCIJA_3()
            ElseIf (e.KeyCode = Keys.F9) Then
                StartOption_OPCIJA_4()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("14452501" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Fills only the fixed captions from global strings. Only two of the four static option labels
    ''' get description texts, and the two F-key hint labels matter only in PC mode.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = str_Podes_CustOptions_Headline

            Me.lbl_main.Text = str_Podes_CustOptions_Headline
            Me.lbl_description.Text = str_Podes_CustOptions_Description

            Me.lab_F_options_1.Text = str_Podes_CustOptions_F_Options_1
            Me.lab_F_options_2.Text = str_Podes_CustOptions_F_Options_2

            Me.lab_stat_opcija_1.Text = str_PT_OPCIJA_1
            Me.lab_stat_opcija_2.Text = str_PT_OPCIJA_2
            Me.lab_stat_opcija_3.Text = str_PT_OPCIJA_3
            Me.lab_stat_opcija_4.Text = str_PT_OPCIJA_4

            Me.lab_stat_opcija_1_desc.Text = str_Podes_CustOptions_Opcija_1_Description
            Me.lab_stat_opcija_2_desc.Text = str_Podes_CustOptions_Opcija_2_Description

            Me.UltraButton_Opcija_1.Text = str_Btn_OPCIJA_1
            Me.UltraButton_Opcija_2.Text = str_Btn_OPCIJA_2
            Me.UltraButton_Opcija_3.Text = str_Btn_OPCIJA_3
            Me.UltraButton_Opcija_4.Text = str_Btn_OPCIJA_4

        Catch ex As Exception
            mod_log_ErrorFileWrite("14452502" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the passed object by assignment and runs the same enum-to-caption mapping four times,
    ''' once per slot label. For example, CustomOption_3_Enum = LADICA puts str_LADICA on
    ''' lab_opcija_3. A Nothing argument makes CurObj Nothing and throws at the first Select. That
    ''' exception is caught and logged, and the labels keep their earlier text. A new
    ''' Enum_CUSTOM_OPTIONS member needs a Case in all four blocks, or its slot shows blank.
    ''' </summary>
    Public Sub SetData(InObj As cls_settings_custom_options)
        Try
            CurObj = InObj
            ' Slot 1 caption. The three blocks below list the same cases in the same order for
            ' slots 2 to 4.
            Select Case CurObj.CustomOption_1_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    Me.lab_opcija_1.Text = str_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    Me.lab_opcija_1.Text = str_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    Me.lab_opcija_1.Text = str_ZAKLJUCAK_VRSTE_PLACANJA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    Me.lab_opcija_1.Text = str_ZAKLJUCAK_GOTOVINA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    Me.lab_opcija_1.Text = str_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    Me.lab_opcija_1.Text = str_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    Me.lab_opcija_1.Text = str_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    Me.lab_opcija_1.Text = str_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    Me.lab_opcija_1.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    Me.lab_opcija_1.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    Me.lab_opcija_1.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    Me.lab_opcija_1.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    Me.lab_opcija_1.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    Me.lab_opcija_1.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    Me.lab_opcija_1.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    Me.lab_opcija_1.Text = str_KOLICINA_SA_VAGE
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    Me.lab_opcija_1.Text = str_OSTATAK_ZA_VRACANJE
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    Me.lab_opcija_1.Text = str_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    Me.lab_opcija_1.Text = str_TIP_RACUNA
                ' Any value not listed above blanks the label, so an unmapped or out-of-range
                ' value never leaves the previous caption showing.
                Case Else
                    Me.lab_opcija_1.Text = ""
            End Select

            ' Slot 2 caption, same mapping as slot 1.
            Select Case CurObj.CustomOption_2_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    Me.lab_opcija_2.Text = str_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    Me.lab_opcija_2.Text = str_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    Me.lab_opcija_2.Text = str_ZAKLJUCAK_VRSTE_PLACANJA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    Me.lab_opcija_2.Text = str_ZAKLJUCAK_GOTOVINA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    Me.lab_opcija_2.Text = str_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    Me.lab_opcija_2.Text = str_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    Me.lab_opcija_2.Text = str_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    Me.lab_opcija_2.Text = str_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    Me.lab_opcija_2.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    Me.lab_opcija_2.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    Me.lab_opcija_2.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    Me.lab_opcija_2.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    Me.lab_opcija_2.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    Me.lab_opcija_2.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    Me.lab_opcija_2.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    Me.lab_opcija_2.Text = str_KOLICINA_SA_VAGE
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    Me.lab_opcija_2.Text = str_OSTATAK_ZA_VRACANJE
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    Me.lab_opcija_2.Text = str_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    Me.lab_opcija_2.Text = str_TIP_RACUNA
                Case Else
                    Me.lab_opcija_2.Text = ""
            End Select

            ' Slot 3 caption, same mapping as slot 1.
            Select Case CurObj.CustomOption_3_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    Me.lab_opcija_3.Text = str_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    Me.lab_opcija_3.Text = str_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    Me.lab_opcija_3.Text = str_ZAKLJUCAK_VRSTE_PLACANJA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    Me.lab_opcija_3.Text = str_ZAKLJUCAK_GOTOVINA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    Me.lab_opcija_3.Text = str_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    Me.lab_opcija_3.Text = str_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    Me.lab_opcija_3.Text = str_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    Me.lab_opcija_3.Text = str_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    Me.lab_opcija_3.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    Me.lab_opcija_3.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    Me.lab_opcija_3.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    Me.lab_opcija_3.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    Me.lab_opcija_3.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    Me.lab_opcija_3.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    Me.lab_opcija_3.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    Me.lab_opcija_3.Text = str_KOLICINA_SA_VAGE
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    Me.lab_opcija_3.Text = str_OSTATAK_ZA_VRACANJE
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    Me.lab_opcija_3.Text = str_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    Me.lab_opcija_3.Text = str_TIP_RACUNA
                Case Else
                    Me.lab_opcija_3.Text = ""
            End Select

            ' Slot 4 caption, same mapping as slot 1.
            Select Case CurObj.CustomOption_4_Enum
                Case Enum_CUSTOM_OPTIONS.KALKULATOR
                    Me.lab_opcija_4.Text = str_KALKULATOR
                Case Enum_CUSTOM_OPTIONS.LADICA
                    Me.lab_opcija_4.Text = str_LADICA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA
                    Me.lab_opcija_4.Text = str_ZAKLJUCAK_VRSTE_PLACANJA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA
                    Me.lab_opcija_4.Text = str_ZAKLJUCAK_GOTOVINA
                Case Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE
                    Me.lab_opcija_4.Text = str_ZAKLJUCAK_KARTICA
                Case Enum_CUSTOM_OPTIONS.POPUST_RACUN
                    Me.lab_opcija_4.Text = str_POPUST_NA_RACUN
                Case Enum_CUSTOM_OPTIONS.POPUST_STAVKA
                    Me.lab_opcija_4.Text = str_POPUST_NA_STAVKU
                Case Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA
                    Me.lab_opcija_4.Text = str_NAP_STAVKE
                Case Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA
                    Me.lab_opcija_4.Text = str_CAP_RACUN_NAPOMENA
                Case Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA
                    Me.lab_opcija_4.Text = str_CAP_CIJENA_ARTIKLA
                Case Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA
                    Me.lab_opcija_4.Text = str_CAP_POPUSTNE_CIJENE
                Case Enum_CUSTOM_OPTIONS.IZVJESTAJI
                    Me.lab_opcija_4.Text = str_CAP_IZVJESTAJI
                Case Enum_CUSTOM_OPTIONS.PONUDE
                    Me.lab_opcija_4.Text = str_CAP_PONUDE
                Case Enum_CUSTOM_OPTIONS.TVRTKE
                    Me.lab_opcija_4.Text = str_CAP_TVRTKE
                Case Enum_CUSTOM_OPTIONS.FISKALIZACIJA
                    Me.lab_opcija_4.Text = str_CAP_FISKALIZACIJA
                Case Enum_CUSTOM_OPTIONS.VAGA_KOLICINA
                    Me.lab_opcija_4.Text = str_KOLICINA_SA_VAGE
                Case Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE
                    Me.lab_opcija_4.Text = str_OSTATAK_ZA_VRACANJE
                Case Enum_CUSTOM_OPTIONS.NAPOJNICE
                    Me.lab_opcija_4.Text = str_NAPOJNICE
                Case Enum_CUSTOM_OPTIONS.TIP_RACUNA
                    Me.lab_opcija_4.Text = str_TIP_RACUNA
                Case Else
                    Me.lab_opcija_4.Text = ""
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("14452503" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared skin helpers to each control group, then picks the input mode from the
    ''' licensed program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)

            SET_GUI_FORMS_LABEL_STATIC(Me.lab_stat_opcija_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lab_stat_opcija_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lab_stat_opcija_3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lab_stat_opcija_4)

            SET_GUI_FORMS_LABEL_STATIC2(Me.lab_stat_opcija_1_desc)
            SET_GUI_FORMS_LABEL_STATIC2(Me.lab_stat_opcija_2_desc)

            SET_GUI_FORMS_LABEL_MAIN(Me.lab_opcija_1)
            SET_GUI_FORMS_LABEL_MAIN(Me.lab_opcija_2)
            SET_GUI_FORMS_LABEL_MAIN(Me.lab_opcija_3)
            SET_GUI_FORMS_LABEL_MAIN(Me.lab_opcija_4)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Opcija_1)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Opcija_2)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Opcija_3)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Opcija_4)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' PC mode hides all five buttons, Cancel included, and shows the F-key hint labels, so
            ' the keyboard handler becomes the only input path. Every other program type does the
            ' reverse.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraButton_Opcija_1.Visible = False
                Me.UltraButton_Opcija_2.Visible = False
                Me.UltraButton_Opcija_3.Visible = False
                Me.UltraButton_Opcija_4.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                Me.UltraButton_Opcija_1.Visible = True
                Me.UltraButton_Opcija_2.Visible = True
                Me.UltraButton_Opcija_3.Visible = True
                Me.UltraButton_Opcija_4.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("14452504" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all five buttons and dispatches on the control's Name string. Renaming a
    ''' button in the designer means no Case matches, and the click then does nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Opcija_1.Click, UltraButton_Opcija_2.Click, UltraButton_Opcija_3.Click, UltraButton_Opcija_4.Click, UltraButton_Cancel.Click
        Try
            Dim ultra_sender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case ultra_sender.Name
                Case "UltraButton_Opcija_1"
                    StartOption_OPCIJA_1()
                Case "UltraButton_Opcija_2"
                    StartOption_OPCIJA_2()
                Case "UltraButton_Opcija_3"
                    StartOption_OPCIJA_3()
                Case "UltraButton_Opcija_4"
                    StartOption_OPCIJA_4()
                Case "UltraButton_Cancel"
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("14452505" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Opens the option list for slot 1. Only an OK result changes anything, and the change is
    ''' saved to disk at once, so a later Cancel or Escape does not undo it. CurObj must already be
    ''' set by SetData.
    ''' </summary>
    Public Sub StartOption_OPCIJA_1()
        Try
            ' Builds the option list only once per form instance. Later calls, for any slot, reuse
            ' the same table and view.
            If CustomOption_List Is Nothing Then
                CustomOption_List = New cls_osn__LIST
                CustomOption_List.Lista_DTable = mod_datatables_get_CUSTOM_OPTION()
                CustomOption_List.Lista_DView = CustomOption_List.Lista_DTable.DefaultView
            End If

            Dim a_Form_Pub_Worker_List As New frm_Pub_LIST_SELECT_MEDIUM
            a_Form_Pub_Worker_List.enum_FormSelectMedData = Enum_SelectListMedium.CUSTOM_OPTIONS_ACTION
            a_Form_Pub_Worker_List.SetData(CustomOption_List.Lista_DView)
            a_Form_Pub_Worker_List.ShowDialog()

            ' Any result other than OK leaves the slot, the labels and the config file untouched.
            If (a_Form_Pub_Worker_List.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                ' The selected row's Index cell becomes the slot's enum value; for example, a row
                ' with Index 4 stores the member whose value is 4. A DBNull cell makes CInt throw,
                ' and that exception is caught and logged.
                CurObj.CustomOption_1_Enum = CInt(a_Form_Pub_Worker_List.sel_Row.Cells("Index").Value)
                ' Redraws all four labels, not only slot 1, from the updated object.
                SetData(CurObj)

                ' Publishes the edited object as the global config, then serializes it to the
                ' options file in the application directory. No other save step exists on this
                ' form.
                varConfig_CUSTOM_OPTIONS = CurObj
                modFile_SaveObject_Serialized(varConfig_CUSTOM_OPTIONS, app_directory & "\" & str_CONFIG_FILE_NAME_CustomOptions)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after sel_Row has been read.
            a_Form_Pub_Worker_List.Dispose()
        Catch ex As Exception
            mod_log_ErrorFileWrite("14452506" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, but the chosen Index is written to CustomOption_2_Enum.
    ''' </summary>
    Public Sub StartOption_OPCIJA_2()
        Try
            If CustomOption_List Is Nothing Then
                CustomOption_List = New cls_osn__LIST
                CustomOption_List.Lista_DTable = mod_datatables_get_CUSTOM_OPTION()
                CustomOption_List.Lista_DView = CustomOption_List.Lista_DTable.DefaultView
            End If

            Dim a_Form_Pub_Worker_List As New frm_Pub_LIST_SELECT_MEDIUM
            a_Form_Pub_Worker_List.enum_FormSelectMedData = Enum_SelectListMedium.CUSTOM_OPTIONS_ACTION
            a_Form_Pub_Worker_List.SetData(CustomOption_List.Lista_DView)
            a_Form_Pub_Worker_List.ShowDialog()

            If (a_Form_Pub_Worker_List.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                ' A DBNull Index cell throws here, is caught and logged, and leaves slot 2 and the
                ' file unchanged.
                CurObj.CustomOption_2_Enum = CInt(a_Form_Pub_Worker_List.sel_Row.Cells("Index").Value)
                SetData(CurObj)

                varConfig_CUSTOM_OPTIONS = CurObj
                modFile_SaveObject_Serialized(varConfig_CUSTOM_OPTIONS, app_directory & "\" & str_CONFIG_FILE_NAME_CustomOptions)
            End If
            a_Form_Pub_Worker_List.Dispose()
        Catch ex As Exception
            mod_log_ErrorFileWrite("14452507" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, but the chosen Index is written to CustomOption_3_Enum.
    ''' </summary>
    Public Sub StartOption_OPCIJA_3()
        Try
            If CustomOption_List Is Nothing Then
                CustomOption_List = New cls_osn__LIST
                CustomOption_List.Lista_DTable = mod_datatables_get_CUSTOM_OPTION()
                CustomOption_List.Lista_DView = CustomOption_List.Lista_DTable.DefaultView
            End If

            Dim a_Form_Pub_Worker_List As New frm_Pub_LIST_SELECT_MEDIUM
            a_Form_Pub_Worker_List.enum_FormSelectMedData = Enum_SelectListMedium.CUSTOM_OPTIONS_ACTION
            a_Form_Pub_Worker_List.SetData(CustomOption_List.Lista_DView)
            a_Form_Pub_Worker_List.ShowDialog()

            If (a_Form_Pub_Worker_List.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                ' Writes only slot 3; the other three slots keep their values, but SetData below
                ' still redraws all four labels.
                CurObj.CustomOption_3_Enum = CInt(a_Form_Pub_Worker_List.sel_Row.Cells("Index").Value)
                SetData(CurObj)

                varConfig_CUSTOM_OPTIONS = CurObj
                modFile_SaveObject_Serialized(varConfig_CUSTOM_OPTIONS, app_directory & "\" & str_CONFIG_FILE_NAME_CustomOptions)
            End If
            a_Form_Pub_Worker_List.Dispose()
        Catch ex As Exception
            mod_log_ErrorFileWrite("14452512" & vbCrLf & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as slot 1, but the chosen Index is written to CustomOption_4_Enum. It is reached
    ''' by F9 or the fourth button.
    ''' </summary>
    Public Sub StartOption_OPCIJA_4()
        Try
            If CustomOption_List Is Nothing Then
                CustomOption_List = New cls_osn__LIST
                CustomOption_List.Lista_DTable = mod_datatables_get_CUSTOM_OPTION()
                CustomOption_List.Lista_DView = CustomOption_List.Lista_DTable.DefaultView
            End If

            Dim a_Form_Pub_Worker_List As New frm_Pub_LIST_SELECT_MEDIUM
            a_Form_Pub_Worker_List.enum_FormSelectMedData = Enum_SelectListMedium.CUSTOM_OPTIONS_ACTION
            a_Form_Pub_Worker_List.SetData(CustomOption_List.Lista_DView)
            a_Form_Pub_Worker_List.ShowDialog()

            If (a_Form_Pub_Worker_List.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                ' Writes only slot 4, and the whole object is then saved again to the same config
                ' file.
                CurObj.CustomOption_4_Enum = CInt(a_Form_Pub_Worker_List.sel_Row.Cells("Index").Value)
                SetData(CurObj)

                varConfig_CUSTOM_OPTIONS = CurObj
                modFile_SaveObject_Serialized(varConfig_CUSTOM_OPTIONS, app_directory & "\" & str_CONFIG_FILE_NAME_CustomOptions)
            End If
            a_Form_Pub_Worker_List.Dispose()
        Catch ex As Exception
            mod_log_ErrorFileWrite("14452512" & vbCrLf & ex.ToString())
        End Try
    End Sub
End Class
