''' <summary>
''' Upis, izmjena i pregled dobavljača. SetData mora biti pozvan prije prikaza; na OK (F9) dobavljač
''' se sprema u bazu (Osnovno_Insert/Update_DOBAVLJACI), a spremljeni objekt je u varCurrentDobavljac.
''' </summary>
Public Class frm_Osnovno_DOBAVLJACI_Item

    ''' <summary>
    ''' Holds the supplier given to SetData. After a successful save it holds the object returned by
    ''' the database call, so the caller reads the result here once the dialog returns OK. In edit
    ''' mode its ID is the one sent with the update.
    ''' </summary>
    Public varCurrentDobavljac As New cls_osn_DOBAVLJAC_Item
    ''' <summary>
    ''' Set only by SetData. The key handler, SetAllStaticStrings and the OK handler read it to pick
    ''' the title, to decide whether F9 saves, and to choose between insert and update.
    ''' </summary>
    Private enum_FormMode As Enum_DialogMode

    ''' <summary>
    ''' Index order is the contract of this form: entry i here, Vrijednosti(i), the captions in
    ''' SetAllStaticStrings and the values in SetData all describe the same field. Each list has
    ''' eleven entries, so a new field must be added at the same position in all four. A new array
    ''' is built on each read.
    ''' </summary>
    Private ReadOnly Property Polja As TextBox()
        Get
            Return {txt_name, txt_oib, txt_mb, txt_address, txt_place, txt_tel, txt_fax, txt_ziro_racun, txt_kontakt, txt_kontakt_mob, txt_note}
        End Get
    End Property

    ''' <summary>
    ''' Read-only counterparts of Polja, shown instead of the text boxes in view mode, at the same
    ''' eleven positions.
    ''' </summary>
    Private ReadOnly Property Vrijednosti As Label()
        Get
            Return {lbl_name, lbl_oib, lbl_mb, lbl_address, lbl_place, lbl_tel, lbl_fax, lbl_ziro_racun, lbl_kontakt, lbl_kontakt_mob, lbl_note}
        End Get
    End Property

    ''' <summary>
    ''' The shared handlers are attached here to every text box in Polja, once per form instance, so
    ''' all eleven boxes behave alike for navigation, the touch keyboard and focus colouring.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            For Each txt As TextBox In Polja
                AddHandler txt.KeyDown, AddressOf txt_All_KeyDown
                AddHandler txt.Click, AddressOf txt_ALL_Click
                AddHandler txt.GotFocus, AddressOf txt_ALL_GotFocus
                AddHandler txt.LostFocus, AddressOf txt_ALL_LostFocus
            Next
            ' Styling runs before SetData, so the button visibility chosen here by program type is
            ' later narrowed by SetData for read-only view.
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_DOBAVLJACI_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The captions and title depend on enum_FormMode, which is why SetData has to run
            ' before the form is shown and Load fires.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_DOBAVLJACI_Item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    ' Setting DialogResult on a form shown with ShowDialog closes it, and
                    ' varCurrentDobavljac still holds whatever SetData put there.
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Keys.F9
                    ' Saving is blocked in read-only view. The OK handler ignores its arguments,
                    ' so Nothing is passed.
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Besides the captions, each text box Tag gets its caption without the trailing colon and in
    ''' upper case, for example "Matični broj:" becomes "MATIČNI BROJ". txt_ALL_Click passes that
    ''' Tag to the touch keyboard as its title.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Dim natpisi() As String = {str_PT_NAZIV_DOBAVLJACA, str_PT_OIB, "Matični broj:", str_PT_ADRESA, str_PT_MJESTO, str_PT_TEL, str_PT_FAX,
                                       "Žiro račun:", "Kontakt osoba:", "Mobitel kontakta:", str_PT_NAPOMENA}
            Dim stat() As Label = {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat7, lbl_stat8, lbl_stat9, lbl_stat10, lbl_stat11}
            For i As Integer = 0 To stat.Length - 1
                stat(i).Text = natpisi(i)
                Polja(i).Tag = natpisi(i).TrimEnd(":"c).ToUpper
            Next
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            ' Only the three listed modes set a title and hints; any other value leaves them as
            ' designed.
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = "DOBAVLJAČ - PREGLED"
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = "ESC - Izlaz"
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = "DOBAVLJAČ - IZMJENA"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = "DOBAVLJAČ - UPIS"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal in_data As cls_osn_DOBAVLJAC_Item, ByVal ViewInfo As Enum_DialogMode)
        Try
            enum_FormMode = ViewInfo
            ' A missing supplier is replaced by an empty item, so new-entry mode fills the fields
            ' from that item's defaults and varCurrentDobavljac is not Nothing after this call.
            If in_data Is Nothing Then in_data = New cls_osn_DOBAVLJAC_Item
            varCurrentDobavljac = in_data
            Dim podaci() As String = {in_data.Naziv, in_data.OIB, in_data.MB, in_data.Adresa, in_data.Mjesto, in_data.Tel, in_data.Fax,
                                           in_data.ZiroRacun, in_data.KontaktOsoba, in_data.KontaktOsoba_Mob, in_data.Zabiljeska}
            Dim readOnlyView As Boolean = (enum_FormMode = Enum_DialogMode.VIEW_READONLY)
            ' Each value is written to both its text box and its label, then exactly one of the
            ' pair is made visible depending on the mode.
            For i As Integer = 0 To podaci.Length - 1
                Polja(i).Text = podaci(i)
                Vrijednosti(i).Text = podaci(i)
                Polja(i).Visible = Not readOnlyView
                Vrijednosti(i).Visible = readOnlyView
            Next
            ' On PC the buttons were already hidden by Display_GUI and stay hidden. On touch, OK,
            ' keyboard and arrows disappear in read-only view, while Cancel stays as the way out.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
                For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_OK, UltraButton_Keyboard, UltraButton_up, UltraButton_down}
                    btn.Visible = Not readOnlyView
                Next
            End If
            If Not readOnlyView Then
                txt_name.Select()
                txt_name.Focus()
            End If
        Catch ex As Exception
            ' A failure here is shown to the user through the database error message helper as
            ' well as being logged.
            Dim frm As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            For Each lbl As Label In {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat7, lbl_stat8, lbl_stat9, lbl_stat10, lbl_stat11}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In Vrijednosti
                SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            For Each txt As TextBox In Polja
                SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt)
            Next
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Keyboard, UltraButton_up, UltraButton_down, UltraButton_OK, UltraButton_Cancel}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            ' SelectNextControl gets tab-stop-only, nested and wrap all True, so Enter or Down on
            ' the last control jumps to the first, and Up on the first goes to the last.
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As EventArgs)
        Try
            ' The on-screen keyboard is used only outside PC mode; on PC a click just places the
            ' cursor.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Return
            Dim txtbox As TextBox = CType(sender, TextBox)
            ' The keyboard gets the current text, the box's MaxLength and its Tag as title. Only
            ' an OK result replaces the text; any other result keeps the old value.
            memFrm_Touch_Keyboard_FULL.SetData(txtbox.Text, txtbox.MaxLength, CStr(txtbox.Tag))
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = System.Windows.Forms.DialogResult.OK Then txtbox.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            ' Focus is put back on the box after the modal keyboard closes, so the arrow buttons
            ' keep working from this field.
            txtbox.Select()
            txtbox.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs)
        SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs)
        SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            ' Name is the only required field. The check is on the trimmed text, so a name made
            ' only of spaces is refused and focus goes back to the name box.
            If txt_name.Text.Trim = "" Then
                Dim memSadr As New frm_Pub_MESSAGEBOX("Naziv dobavljača nije upisan!", Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                txt_name.Select()
                txt_name.Focus()
                Return
            End If
            ' Prazan OIB se prihvaća; upisani OIB mora biti ispravan.
            If txt_oib.Text.Trim <> "" AndAlso Not mod_public_Check_OIB_OK(txt_oib.Text.Trim) Then
                Dim memSadr As New frm_Pub_MESSAGEBOX("OIB dobavljača nije ispravan!", Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                txt_oib.Select()
                txt_oib.Focus()
                Return
            End If
            ' A fresh object is built from trimmed text, so leading and trailing spaces are not
            ' saved. Of the old object only its ID is carried over, and only in edit mode.
            Dim obj As New cls_osn_DOBAVLJAC_Item
            obj.Naziv = txt_name.Text.Trim
            obj.OIB = txt_oib.Text.Trim
            obj.MB = txt_mb.Text.Trim
            obj.Adresa = txt_address.Text.Trim
            obj.Mjesto = txt_place.Text.Trim
            obj.Tel = txt_tel.Text.Trim
            obj.Fax = txt_fax.Text.Trim
            obj.ZiroRacun = txt_ziro_racun.Text.Trim
            obj.KontaktOsoba = txt_kontakt.Text.Trim
            obj.KontaktOsoba_Mob = txt_kontakt_mob.Text.Trim
            obj.Zabiljeska = txt_note.Text.Trim
            ' The mode decides the database call. In both cases the object returned by the call
            ' replaces obj and becomes the result. In read-only view neither call runs.
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                obj.ID = varCurrentDobavljac.ID
                obj = var_DatabaseObject.DBase_Update_DOBAVLJACI(obj)
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                obj = var_DatabaseObject.DBase_Insert_DOBAVLJACI(obj)
            End If
            ' DialogResult is set only after the database call has returned. If the call throws,
            ' the catch shows the message and the form stays open with the entered data.
            varCurrentDobavljac = obj
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim memSadr As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            memSadr.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Reuses the text box click logic for whichever text box has focus; nothing happens if
            ' focus is elsewhere.
            If TypeOf Me.ActiveControl Is TextBox Then txt_ALL_Click(Me.ActiveControl, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2595009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_UpDown_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click
        ' The down button moves forward in tab order and the up button backward, with the same
        ' wrap rules as the arrow keys.
        Me.SelectNextControl(Me.ActiveControl, sender Is UltraButton_down, True, True, True)
    End Sub

End Class
