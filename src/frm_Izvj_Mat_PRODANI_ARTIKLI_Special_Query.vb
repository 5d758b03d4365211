''' <summary>
''' A modal filter dialog for a sold-items report that gathers up to five optional filters
''' (employee, payment method, company, orderer, till) and a day or period, and stores them in
''' CurrObject. Each filter is a pair of controls: a text box showing the chosen name and a label
''' holding its numeric ID, where an empty ID label means no filter for that field. The
''' StartOptions_* methods load their list from var_DatabaseObject on first use and cache it in a
''' private field. They show a picker form and, on OK, fill the pair. Keyboard handlers and the
''' on-screen buttons route into these same methods. UltraButton_OK_Click turns the pairs into IDs
''' and names on CurrObject, with -1 and an empty name for unset filters, and closes the dialog with
''' OK. SetData_FOR_DNEVNO and SetData_FOR_PERIOD are public entry points for the date part; nothing
''' in this form calls them.
''' </summary>
Public Class frm_Izvj_Mat_PRODANI_ARTIKLI_Special_Query

    ''' <summary>
    ''' Result object that the caller reads after the dialog closes. SetData_FOR_DNEVNO and
    ''' SetData_FOR_PERIOD fill its date fields. UltraButton_OK_Click fills its five ID/name pairs.
    ''' </summary>
    Public CurrObject As New cls_izvj_Mat_POSEBNO

    ''' <summary>
    ''' These five fields are caches for the picker data. Each starts as Nothing and is loaded only
    ''' on the first call of its StartOptions_* method. It is then reused for every later pick while
    ''' this form instance lives, so reopening a picker does not query the database again.
    ''' </summary>
    Private Djelatnici_LIST As cls_osn_DJELATNIK_List
    Private Tvrtke_LIST As cls_osn_TVRTKA_List
    Private NaruciteljiLIST As cls_osn_OSOBA_List
    Private NACIN_PLACANJAdtable As DataTable
    Private KASEdtable As DataTable


    ''' <summary>
    ''' Display_GUI runs here, before Load, so skin colours and the choice between buttons and F-key
    ''' hints are already set when the form first appears. Any exception is only logged, so a
    ''' failure leaves the form partly styled but still constructed.
    ''' </summary>
    Public Sub New()
        Try
            Call InitializeComponent()
            Call Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("104043000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Load clears every name/ID pair and then applies the captions. It does not touch lbl_period
    ''' or CurrObject, so a SetData_* call made before the form is shown keeps its period text and
    ''' dates.
    ''' </summary>
    Private Sub frm_adminReport_Mat_Posebno_Query_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call ResetAlllabelsAndTextBoxes()
            Call SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("104043001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts. Escape closes the modal dialog as Cancel. F10 and F11 open the shared
    ''' calculator and calendar dialogs. F9 runs the same code as the OK button.
    ''' </summary>
    Private Sub frm_adminReport_Mat_Posebno_Query_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.F10 Then
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Keys.F9 Then
                ' Passing Nothing for both arguments works because UltraButton_OK_Click never
                ' reads sender or e.
                Call UltraButton_OK_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("104043003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Takes every caption from global string variables. It is called on Load, after
    ''' ResetAlllabelsAndTextBoxes.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frmIzvjFilter_MAIN_LABEL
            lbl_main.Text = frmIzvjFilter_MAIN_LABEL
            lbl_description.Text = frmIzvjFilter_Description

            lbl_stat1_djelatnik.Text = str_PT_DJELATNIK
            lbl_stat1_nacin_placanja.Text = str_PT_PLACANJE
            lbl_stat1_tvrtka.Text = str_PT_TVRTKA
            lbl_stat1_narucitelj.Text = str_PT_OSOBA
            lbl_stat1_kasa.Text = str_PT_KASA

            lab_F_options_1.Text = frmIzvjFilter_Foptions_1
            lab_F_options_2.Text = frmIzvjFilter_Foptions_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puts all five filters into the "not chosen" state. With every ID label empty,
    ''' UltraButton_OK_Click will write -1 and an empty name for each filter.
    ''' </summary>
    Public Sub ResetAlllabelsAndTextBoxes()
        Try
            txt_djelatnik.Text = ""
            lbl_djelatnik_ID.Text = ""
            txt_nacin_placanja.Text = ""
            lbl_nacin_placanja_ID.Text = ""
            txt_tvrtka.Text = ""
            lbl_tvrtka_ID.Text = ""
            txt_narucitelj.Text = ""
            lbl_narucitelj_ID.Text = ""
            txt_kasa.Text = ""
            lbl_kasa_ID.Text = ""

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up a single-day report. The label shows the day as two-digit day, two-digit month and
    ''' four-digit year separated by dots; the dots in the format string are literal. Only
    ''' Selected_Day is assigned, so any Selected_Day_Start or Selected_Day_End set earlier on
    ''' CurrObject stays as it was.
    ''' </summary>
    Public Sub SetData_FOR_DNEVNO(selDate As Date)
        Try
            lbl_period.Text = str_ZA_DAN & " " & selDate.ToString("dd.MM.yyyy")
            CurrObject.Selected_Day = selDate

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up a date range. Both bounds are shown in the same dot-separated format and stored as
    ''' given. Selected_Day is left unchanged.
    ''' </summary>
    Public Sub SetData_FOR_PERIOD(selDate_START As Date, selDate_END As Date)
        Try
            lbl_period.Text = str_ZA_PERIOD & " " & selDate_START.ToString("dd.MM.yyyy") & " - " & selDate_END.ToString("dd.MM.yyyy")
            CurrObject.Selected_Day_Start = selDate_START
            CurrObject.Selected_Day_End = selDate_END

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin helpers to the labels, text boxes and buttons, then chooses between mouse
    ''' and keyboard layouts based on the licensed program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_COUNT(lbl_period)

            Call SET_GUI_FORMS_LABEL_SORTBY(lbl_description)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_djelatnik)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_nacin_placanja)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_tvrtka)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_narucitelj)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_kasa)


            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_djelatnik)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_nacin_placanja)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_tvrtka)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_narucitelj)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_kasa)


            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Djelatnik_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Djelatnik_CLEAR)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Placanje_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Placanje_CLEAR)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tvrtka_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Tvrtka_CLEAR)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Osoba_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Osoba_CLEAR)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Kasa_SELECT)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Kasa_CLEAR)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            ' For the PC program type, every on-screen button is hidden and the two F-key hint
            ' labels are shown. That leaves keyboard shortcuts as the way to select, clear, move
            ' and confirm. Any other type shows the buttons and hides the hints.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Djelatnik_SELECT.Visible = False
                UltraButton_Djelatnik_CLEAR.Visible = False
                UltraButton_Placanje_SELECT.Visible = False
                UltraButton_Placanje_CLEAR.Visible = False
                UltraButton_Tvrtka_SELECT.Visible = False
                UltraButton_Tvrtka_CLEAR.Visible = False
                UltraButton_Osoba_SELECT.Visible = False
                UltraButton_Osoba_CLEAR.Visible = False
                UltraButton_Kasa_SELECT.Visible = False
                UltraButton_Kasa_CLEAR.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_down.Visible = False
                UltraButton_up.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True

            Else
                UltraButton_Djelatnik_SELECT.Visible = True
                UltraButton_Djelatnik_CLEAR.Visible = True
                UltraButton_Placanje_SELECT.Visible = True
                UltraButton_Placanje_CLEAR.Visible = True
                UltraButton_Tvrtka_SELECT.Visible = True
                UltraButton_Tvrtka_CLEAR.Visible = True
                UltraButton_Osoba_SELECT.Visible = True
                UltraButton_Osoba_CLEAR.Visible = True
                UltraButton_Kasa_SELECT.Visible = True
                UltraButton_Kasa_CLEAR.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_down.Visible = True
                UltraButton_up.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shared key handler for the five filter text boxes. It finds the field by the control's Name
    ''' string, so renaming a text box in the designer means the F4 and Backspace branches silently
    ''' do nothing for it.
    ''' </summary>
    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_djelatnik.KeyDown, _
        txt_nacin_placanja.KeyDown, txt_tvrtka.KeyDown, txt_narucitelj.KeyDown, txt_kasa.KeyDown
        Try
            ' ON RETURN OR DOWN KEY...
            Dim Current_TEXTBOX As TextBox
            Current_TEXTBOX = DirectCast(sender, TextBox)
            ' Enter and Down move forward in tab order, and Up moves backward. The arguments also
            ' restrict the move to tab stops, include nested controls and wrap around at the ends.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf e.KeyCode = Keys.F4 Then
                ' F4 opens the picker for the focused field, which is the keyboard route on PC
                ' layouts where the SELECT buttons are hidden.
                Select Case Current_TEXTBOX.Name
                    Case "txt_djelatnik"
                        Call StartOptions_SelectDjelatnik()
                    Case "txt_nacin_placanja"
                        Call StartOptions_NaciniPlacanja()
                    Case "txt_tvrtka"
                        Call StartOptions_Tvrtka()
                    Case "txt_narucitelj"
                        Call StartOptions_Osoba()
                    Case "txt_kasa"
                        Call StartOptions_Kasa()
                End Select

            ElseIf e.KeyCode = Keys.Back Then
                Select Case Current_TEXTBOX.Name
                    Case "txt_djelatnik"
                        lbl_djelatnik_ID.Text = ""
                        txt_djelatnik.Text = ""
                    Case "txt_nacin_placanja"
                        lbl_nacin_placanja_ID.Text = ""
                        txt_nacin_placanja.Text = ""
                    Case "txt_tvrtka"
                        lbl_tvrtka_ID.Text = ""
                        txt_tvrtka.Text = ""
                    Case "txt_narucitelj"
                        lbl_narucitelj_ID.Text = ""
                        txt_narucitelj.Text = ""
                    Case "txt_kasa"
                        lbl_kasa_ID.Text = ""
                        txt_kasa.Text = ""

                End Select

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a filter text box opens its picker, but only outside the PC program type. On PC the
    ''' handler exits at once, and F4 is the way to open a picker.
    ''' </summary>
    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles txt_djelatnik.Click, _
        txt_nacin_placanja.Click, txt_tvrtka.Click, txt_narucitelj.Click, txt_kasa.Click
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Exit Sub
            End If

            Dim Current_TEXTBOX As TextBox
            Current_TEXTBOX = DirectCast(sender, TextBox)
            ' Dispatch by control Name, matching the F4 branch of txt_All_KeyDown.
            Select Case Current_TEXTBOX.Name
                Case "txt_djelatnik"
                    Call StartOptions_SelectDjelatnik()
                Case "txt_nacin_placanja"
                    Call StartOptions_NaciniPlacanja()
                Case "txt_tvrtka"
                    Call StartOptions_Tvrtka()
                Case "txt_narucitelj"
                    Call StartOptions_Osoba()
                Case "txt_kasa"
                    Call StartOptions_Kasa()
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the focused filter box with the skin's focus colours. txt_ALL_LostFocus restores
    ''' the normal colours.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txt_djelatnik.GotFocus, txt_nacin_placanja.GotFocus, txt_tvrtka.GotFocus, txt_narucitelj.GotFocus, txt_kasa.GotFocus
        Try
            Dim Current_TEXTBOX As TextBox
            Current_TEXTBOX = DirectCast(sender, TextBox)
            Current_TEXTBOX.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            Current_TEXTBOX.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the non-focused skin colours when a filter box loses focus.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txt_djelatnik.LostFocus, txt_nacin_placanja.LostFocus, txt_tvrtka.LostFocus, txt_narucitelj.LostFocus, txt_kasa.LostFocus
        Try
            Dim Current_TEXTBOX As TextBox
            Current_TEXTBOX = DirectCast(sender, TextBox)
            Current_TEXTBOX.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            Current_TEXTBOX.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Employee picker. The list is fetched once with the argument True and then cached in
    ''' Djelatnici_LIST. The medium picker is shown modally in DJELATNICI mode. Only an OK result
    ''' overwrites the pair, so Cancel keeps any earlier selection.
    ''' </summary>
    Public Sub StartOptions_SelectDjelatnik()
        Try
            If Djelatnici_LIST Is Nothing Then
                Djelatnici_LIST = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)
            End If

            Dim Form_SelectListMedium As New frm_Pub_LIST_SELECT_MEDIUM
            Form_SelectListMedium.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
            Form_SelectListMedium.SetData(Djelatnici_LIST.Lista_DView)
            Form_SelectListMedium.ShowDialog()

            If Form_SelectListMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The ID goes through the integer conversion and back to text, so the label holds
                ' plain integer text that CInt in UltraButton_OK_Click can parse.
                lbl_djelatnik_ID.Text = CStr(mod_convert_data_DB_To_APP_Get_INTEGER(Form_SelectListMedium.sel_Row.Cells("dj_id_pk").Value))
                txt_djelatnik.Text = mod_convert_data_DB_To_APP_Get_TEXT(Form_SelectListMedium.sel_Row.Cells("dj_name").Value)
            End If
            ' The picker is disposed after its selected row has been read; reading it later would
            ' use a disposed form.
            Form_SelectListMedium.Dispose()
            ' Focus returns to the field so keyboard navigation continues from the filter that was
            ' just edited.
            txt_djelatnik.Select()
            txt_djelatnik.Focus()

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Payment-method picker. It uses the small list form, which exposes its choice as
    ''' sel_SortByRow. The DataTable is fetched once with argument 1 and cached in
    ''' NACIN_PLACANJAdtable.
    ''' </summary>
    Public Sub StartOptions_NaciniPlacanja()
        Try
            If NACIN_PLACANJAdtable Is Nothing Then
                NACIN_PLACANJAdtable = var_DatabaseObject.DBase_Get_NACINI_PLACANJA(1)
            End If

            Dim Form_SelectListSmall As New frm_Pub_LIST_SELECT_SMALL
            Form_SelectListSmall.enum_CurFormSelectListSmall = Enum_SelectListSmall.NACINI_PLACANJA
            Form_SelectListSmall.SetData(NACIN_PLACANJAdtable)
            Form_SelectListSmall.ShowDialog()

            If Form_SelectListSmall.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Reads the np_id_pk and np_name columns of the chosen row. These column names
                ' must exist in the table returned by DBase_Get_NACINI_PLACANJA.
                lbl_nacin_placanja_ID.Text = CStr(mod_convert_data_DB_To_APP_Get_INTEGER(Form_SelectListSmall.sel_SortByRow.Cells("np_id_pk").Value))
                txt_nacin_placanja.Text = mod_convert_data_DB_To_APP_Get_TEXT(Form_SelectListSmall.sel_SortByRow.Cells("np_name").Value)
            End If
            Form_SelectListSmall.Dispose()
            txt_nacin_placanja.Select()
            txt_nacin_placanja.Focus()

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Company picker. The list is fetched once with argument -1 and cached in Tvrtke_LIST. It is
    ''' shown in the medium picker's TVRTKE mode, and the tv_id_pk and tv_ime columns fill the pair
    ''' on OK.
    ''' </summary>
    Public Sub StartOptions_Tvrtka()
        Try
            If Tvrtke_LIST Is Nothing Then
                Tvrtke_LIST = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
            End If

            Dim Form_SelectListMedium As New frm_Pub_LIST_SELECT_MEDIUM
            Form_SelectListMedium.enum_FormSelectMedData = Enum_SelectListMedium.TVRTKE
            Form_SelectListMedium.SetData(Tvrtke_LIST.Lista_DView)
            Form_SelectListMedium.ShowDialog()

            If Form_SelectListMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_tvrtka_ID.Text = CStr(mod_convert_data_DB_To_APP_Get_INTEGER(Form_SelectListMedium.sel_Row.Cells("tv_id_pk").Value))
                txt_tvrtka.Text = mod_convert_data_DB_To_APP_Get_TEXT(Form_SelectListMedium.sel_Row.Cells("tv_ime").Value)
            End If
            txt_tvrtka.Select()
            txt_tvrtka.Focus()

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Orderer picker. The list is fetched once with argument -1 and cached in NaruciteljiLIST. It
    ''' uses the medium picker's NARUCITELJI mode, and the na_id_pk and na_ime columns fill the pair
    ''' on OK.
    ''' </summary>
    Public Sub StartOptions_Osoba()
        Try
            If NaruciteljiLIST Is Nothing Then
                NaruciteljiLIST = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)
            End If

            Dim Form_SelectListMedium As New frm_Pub_LIST_SELECT_MEDIUM
            Form_SelectListMedium.enum_FormSelectMedData = Enum_SelectListMedium.NARUCITELJI
            Form_SelectListMedium.SetData(NaruciteljiLIST.Lista_DView)
            Form_SelectListMedium.ShowDialog()

            If Form_SelectListMedium.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_narucitelj_ID.Text = CStr(mod_convert_data_DB_To_APP_Get_INTEGER(Form_SelectListMedium.sel_Row.Cells("na_id_pk").Value))
                txt_narucitelj.Text = mod_convert_data_DB_To_APP_Get_TEXT(Form_SelectListMedium.sel_Row.Cells("na_ime").Value)
            End If
            txt_narucitelj.Select()
            txt_narucitelj.Focus()

        Catch ex As Exception
            mod_log_ErrorFileWrite("6898435577" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Till picker. The till table is fetched once from DBase_Servis_Get_KASE and cached in
    ''' KASEdtable. It is shown in the small picker's LISTA_KASA mode, and the ks_id_pk and ks_name
    ''' columns fill the pair on OK.
    ''' </summary>
    Public Sub StartOptions_Kasa()
        Try
            If KASEdtable Is Nothing Then
                KASEdtable = var_DatabaseObject.DBase_Servis_Get_KASE()
            End If

            Dim Form_SelectListSmall As New frm_Pub_LIST_SELECT_SMALL
            Form_SelectListSmall.enum_CurFormSelectListSmall = Enum_SelectListSmall.LISTA_KASA
            Form_SelectListSmall.SetData(KASEdtable)
            Form_SelectListSmall.ShowDialog()

            If Form_SelectListSmall.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_kasa_ID.Text = CStr(mod_convert_data_DB_To_APP_Get_INTEGER(Form_SelectListSmall.sel_SortByRow.Cells("ks_id_pk").Value))
                txt_kasa.Text = mod_convert_data_DB_To_APP_Get_TEXT(Form_SelectListSmall.sel_SortByRow.Cells("ks_name").Value)
            End If
            txt_kasa.Select()
            txt_kasa.Focus()


        Catch ex As Exception
            mod_log_ErrorFileWrite("9846646866" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the five filters into CurrObject in the same order for each: a non-empty ID label
    ''' becomes its integer plus the text box name, and an empty one becomes -1 with an empty name.
    ''' For example, an employee picked with ID 12 gives Djelatnik_ID 12, while the same field
    ''' cleared by Backspace gives -1. If a CInt throws, the catch only logs it. DialogResult is
    ''' then never set, the dialog stays open, and the filters handled before the failure are
    ''' already written to CurrObject.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            ' 1 - DJELATNIK
            If lbl_djelatnik_ID.Text <> "" Then
                CurrObject.Djelatnik_ID = CInt(lbl_djelatnik_ID.Text)
                CurrObject.Djelatnik_Name = txt_djelatnik.Text
            Else
                CurrObject.Djelatnik_ID = -1
                CurrObject.Djelatnik_Name = ""
            End If

            ' 2 - PAY TYPE
            If lbl_nacin_placanja_ID.Text <> "" Then
                CurrObject.PayType_ID = CInt(lbl_nacin_placanja_ID.Text)
                CurrObject.PayType_Name = txt_nacin_placanja.Text
            Else
                CurrObject.PayType_ID = -1
                CurrObject.PayType_Name = ""
            End If

            ' 3 - TVRTKA
            If lbl_tvrtka_ID.Text <> "" Then
                CurrObject.Tvrtka_ID = CInt(lbl_tvrtka_ID.Text)
                CurrObject.Tvrtka_Name = txt_tvrtka.Text
            Else
                CurrObject.Tvrtka_ID = -1
                CurrObject.Tvrtka_Name = ""
            End If

            ' 4 - NARUCITELJ
            If lbl_narucitelj_ID.Text <> "" Then
                CurrObject.Narucitelj_ID = CInt(lbl_narucitelj_ID.Text)
                CurrObject.Narucitelj_Name = txt_narucitelj.Text
            Else
                CurrObject.Narucitelj_ID = -1
                CurrObject.Narucitelj_Name = ""
            End If

            ' 5 - KASA
            If lbl_kasa_ID.Text <> "" Then
                CurrObject.Kasa_ID = CInt(lbl_kasa_ID.Text)
                CurrObject.Kasa_Name = txt_kasa.Text
            Else
                CurrObject.Kasa_ID = -1
                CurrObject.Kasa_Name = ""
            End If


            ' Setting DialogResult on a modal form closes it. This happens only after all five
            ' filters have been written.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the dialog as Cancel without touching CurrObject. Values that an earlier OK wrote to
    ''' it remain.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same forward move as Enter or Down in txt_All_KeyDown, starting from whichever control is
    ''' currently active.
    ''' </summary>
    Private Sub UltraButton_down_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same backward move as the Up key in txt_All_KeyDown.
    ''' </summary>
    Private Sub UltraButton_up_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler for all ten SELECT and CLEAR buttons, dispatched by button Name. A SELECT button
    ''' runs the same picker as F4 or a click on the field. A CLEAR button empties both the name and
    ''' the ID, like Backspace, then returns focus to that field.
    ''' </summary>
    Private Sub UltraButton_Select_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Djelatnik_SELECT.Click, _
        UltraButton_Djelatnik_CLEAR.Click, UltraButton_Placanje_SELECT.Click, UltraButton_Placanje_CLEAR.Click, UltraButton_Tvrtka_SELECT.Click, _
        UltraButton_Tvrtka_CLEAR.Click, UltraButton_Osoba_SELECT.Click, UltraButton_Osoba_CLEAR.Click, UltraButton_Kasa_SELECT.Click, _
        UltraButton_Kasa_CLEAR.Click
        Try
            ' The cast assumes the handler is wired only to Infragistics UltraButton controls, as
            ' the Handles clause lists.
            Dim CurrButtonObject As Infragistics.Win.Misc.UltraButton
            CurrButtonObject = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case CurrButtonObject.Name
                Case "UltraButton_Djelatnik_SELECT" : Call StartOptions_SelectDjelatnik()
                Case "UltraButton_Djelatnik_CLEAR" : txt_djelatnik.Text = "" : lbl_djelatnik_ID.Text = "" : txt_djelatnik.Select() : txt_djelatnik.Focus()
                Case "UltraButton_Placanje_SELECT" : Call StartOptions_NaciniPlacanja()
                Case "UltraButton_Placanje_CLEAR" : txt_nacin_placanja.Text = "" : lbl_nacin_placanja_ID.Text = "" : txt_nacin_placanja.Select() : txt_nacin_placanja.Focus()
                Case "UltraButton_Tvrtka_SELECT" : Call StartOptions_Tvrtka()
                Case "UltraButton_Tvrtka_CLEAR" : txt_tvrtka.Text = "" : lbl_tvrtka_ID.Text = "" : txt_tvrtka.Select() : txt_tvrtka.Focus()
                Case "UltraButton_Osoba_SELECT" : Call StartOptions_Osoba()
                Case "UltraButton_Osoba_CLEAR" : txt_narucitelj.Text = "" : lbl_narucitelj_ID.Text = "" : txt_narucitelj.Select() : txt_narucitelj.Focus()
                Case "UltraButton_Kasa_SELECT" : Call StartOptions_Kasa()
                Case "UltraButton_Kasa_CLEAR" : txt_kasa.Text = "" : lbl_kasa_ID.Text = "" : txt_kasa.Select() : txt_kasa.Focus()

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("104043023" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
