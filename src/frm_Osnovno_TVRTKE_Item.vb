''' <summary>
''' Upis, izmjena i pregled tvrtke (kupca). DisplayData mora biti pozvan prije prikaza; na OK (F9) tvrtka
''' se sprema u bazu (Osnovno_Insert/Update_TVRTKE), a spremljeni objekt je u VarCurrentCompany.
''' </summary>
Public Class frm_Osnovno_TVRTKE_Item

    ''' <summary>
    ''' Holds the company being shown. DisplayData replaces it with its input or a new blank item,
    ''' and a successful OK replaces it with the object returned by the database call, which the
    ''' caller reads afterwards.
    ''' </summary>
    Public VarCurrentCompany As New cls_osn_TVRTKA_Item
    ''' <summary>
    ''' Set only by DisplayData. It is read by the caption logic, the F9 guard and the OK handler.
    ''' </summary>
    Private enum_FormMode As Enum_DialogMode

    ''' <summary>
    ''' The text boxes, in a fixed order shared with Vrijednosti, the captions in
    ''' SetAllStaticStrings and the values in DisplayData; position i in each refers to the same
    ''' field. A new array is built on every read.
    ''' </summary>
    Private ReadOnly Property Polja As TextBox()
        Get
            Return {txt_name, txt_oib, txt_sifra, txt_mb, txt_porezni_broj, txt_iban, txt_address, txt_address_nr, txt_postanski_broj, txt_place, txt_drzava,
                    txt_tel, txt_email, txt_kontakt, txt_odgoda, txt_stop, txt_note}
        End Get
    End Property

    ''' <summary>
    ''' Read-only counterparts of Polja at the same positions. They are shown instead of the text
    ''' boxes in read-only mode.
    ''' </summary>
    Private ReadOnly Property Vrijednosti As Label()
        Get
            Return {lbl_name, lbl_oib, lbl_sifra, lbl_mb, lbl_porezni_broj, lbl_iban, lbl_address, lbl_address_nr, lbl_postanski_broj, lbl_place, lbl_drzava,
                    lbl_tel, lbl_email, lbl_kontakt, lbl_odgoda, lbl_stop, lbl_note}
        End Get
    End Property

    Public Sub New()
        Try
            InitializeComponent()
            ' One set of handlers serves every text box: Enter and arrow navigation, the touch
            ' keyboard on click, and focus colouring.
            For Each txt As TextBox In Polja
                AddHandler txt.KeyDown, AddressOf txt_All_KeyDown
                AddHandler txt.Click, AddressOf txt_ALL_Click
                AddHandler txt.GotFocus, AddressOf txt_ALL_GotFocus
                AddHandler txt.LostFocus, AddressOf txt_ALL_LostFocus
            Next
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_TVRTKE_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Runs on Load, which comes after the caller's DisplayData call, so the mode is
            ' already set when the title and F-key hints are chosen.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_TVRTKE_Item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Keys.F9
                    ' F9 calls the OK handler directly, except in read-only mode, so a view-only
                    ' dialog cannot save.
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Dim natpisi() As String = {str_PT_NAZIV_TVRTKE, str_PT_OIB, str_PT_SIFRA, "Matični broj:", str_PT_POREZNI_BROJ, str_PT_IBAN, str_PT_ADRESA,
                                       str_PT_ADRESA_BROJ, str_PT_POSTANSKI_BROJ, str_PT_MJESTO, str_PT_DRZAVA, str_PT_TEL, "E-mail:", "Kontakt osoba:",
                                       "Odgoda plaćanja (dana):", "Stop lista (D/N):", str_PT_NAPOMENA}
            Dim stat() As Label = {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat7, lbl_stat8, lbl_stat9, lbl_stat10, lbl_stat11,
                                   lbl_stat12, lbl_stat13, lbl_stat14, lbl_stat15, lbl_stat16, lbl_stat17}
            ' The loop relies on natpisi, the lbl_stat labels and Polja all having 17 entries in
            ' matching order.
            For i As Integer = 0 To stat.Length - 1
                stat(i).Text = natpisi(i)
                ' Each text box's Tag becomes its caption without the trailing colon, upper-cased;
                ' for example, "E-mail:" gives "E-MAIL". txt_ALL_Click passes this Tag to the
                ' touch keyboard as the prompt.
                Polja(i).Tag = natpisi(i).TrimEnd(":"c).ToUpper
            Next
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = "TVRTKA - PREGLED"
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = "ESC - Izlaz"
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = "TVRTKA - IZMJENA"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = "TVRTKA - UPIS"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData(ByVal in_data As cls_osn_TVRTKA_Item, ByVal ViewInfo As Enum_DialogMode)
        Try
            enum_FormMode = ViewInfo
            ' A Nothing input, as used for a new entry, is replaced with a blank item so the field
            ' mapping below has values to read.
            If in_data Is Nothing Then in_data = New cls_osn_TVRTKA_Item
            VarCurrentCompany = in_data
            ' Values follow the Polja order. The payment delay is turned into text, and the
            ' stop-list flag into str_D or str_N, the same letters txt_stop_KeyPress and the OK
            ' handler work with.
            Dim podaci() As String = {in_data.Naziv, in_data.OIB, in_data.Sifra, in_data.MB, in_data.PorezniBroj, in_data.IBAN, in_data.Adresa,
                                      in_data.Adresa_Broj, in_data.Mjesto_PostanskiBroj, in_data.Mjesto, in_data.Drzava, in_data.Tel, in_data.EMail,
                                      in_data.KontaktOsoba, CStr(in_data.BrDanaOdgode), If(in_data.StopLista, str_D, str_N), in_data.Zabiljeska}
            Dim readOnlyView As Boolean = (enum_FormMode = Enum_DialogMode.VIEW_READONLY)
            ' Each value goes into both the text box and its label, and exactly one of the pair is
            ' shown, depending on the mode.
            For i As Integer = 0 To podaci.Length - 1
                Polja(i).Text = podaci(i)
                Vrijednosti(i).Text = podaci(i)
                Polja(i).Visible = Not readOnlyView
                Vrijednosti(i).Visible = readOnlyView
            Next
            ' lbl_stop is the stop-list entry in Vrijednosti, so this overwrites the D/N letter
            ' set above with the full str_DA or str_NE word for the read-only view.
            lbl_stop.Text = If(in_data.StopLista, str_DA, str_NE)
            ' Only applies outside PC mode; in PC mode Display_GUI has already hidden these
            ' buttons.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
                For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_OK, UltraButton_Keyboard, UltraButton_up, UltraButton_down}
                    btn.Visible = Not readOnlyView
                Next
            End If
            ' Focus starts on the name field, the one field the OK handler requires.
            If Not readOnlyView Then
                txt_name.Select()
                txt_name.Focus()
            End If
        Catch ex As Exception
            Dim frm As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            For Each lbl As Label In {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat7, lbl_stat8, lbl_stat9, lbl_stat10, lbl_stat11,
                                      lbl_stat12, lbl_stat13, lbl_stat14, lbl_stat15, lbl_stat16, lbl_stat17}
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
                ' The buttons are for touch use and are hidden in PC mode, where the F-key hint
                ' labels are shown instead.
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                ' The arguments are forward, tab stops only, nested controls and wrap. Enter or
                ' Down on the last field therefore wraps to the first, and Up moves backward the
                ' same way.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stop lista je D ili N: D/N postavljaju vrijednost, svaka druga tipka daje N.
    ''' </summary>
    Private Sub txt_stop_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_stop.KeyPress
        ' Control keys such as Backspace keep their normal behaviour, so the field can still be
        ' cleared.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        ' CChar takes the first character of str_D. The key is upper-cased first, so the
        ' lower-case letter counts too.
        txt_stop.Text = If(Char.ToUpper(e.KeyChar) = CChar(str_D), str_D, str_N)
        ' Marking the key as handled stops the typed character from being inserted, so the box
        ' holds only the replacement value.
        e.Handled = True
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As EventArgs)
        Try
            ' In PC mode a click just places the caret; the touch keyboard is used only outside PC
            ' mode.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Return
            Dim txtbox As TextBox = CType(sender, TextBox)
            ' The keyboard is seeded with the current text, the box's MaxLength and the caption
            ' Tag set in SetAllStaticStrings. A cancelled keyboard leaves the text unchanged.
            memFrm_Touch_Keyboard_FULL.SetData(txtbox.Text, txtbox.MaxLength, CStr(txtbox.Tag))
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = System.Windows.Forms.DialogResult.OK Then txtbox.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            txtbox.Select()
            txtbox.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597007" & vbNewLine & ex.ToString)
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
            ' Checks run in the order name, OIB, payment delay. The first that fails shows its
            ' message, moves focus to that field and returns without closing the dialog.
            If txt_name.Text.Trim = "" Then
                Dim memSadr As New frm_Pub_MESSAGEBOX("Naziv tvrtke nije upisan!", Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                txt_name.Select()
                txt_name.Focus()
                Return
            End If
            ' Prazan OIB se prihvaća; upisani OIB mora biti ispravan.
            If txt_oib.Text.Trim <> "" AndAlso Not mod_public_Check_OIB_OK(txt_oib.Text.Trim) Then
                Dim memSadr As New frm_Pub_MESSAGEBOX("OIB tvrtke nije ispravan!", Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                txt_oib.Select()
                txt_oib.Focus()
                Return
            End If
            ' Prazna odgoda plaćanja znači 0 dana.
            Dim odgoda As Integer = If(txt_odgoda.Text.Trim = "", 0, mod_convert_data_STRING_To_INTEGER(txt_odgoda.Text))
            ' Only a negative converted value is rejected here.
            If odgoda < 0 Then
                Dim memSadr As New frm_Pub_MESSAGEBOX("Odgoda plaćanja mora biti cijeli broj dana!", Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                txt_odgoda.Select()
                txt_odgoda.Focus()
                Return
            End If
            Dim obj As New cls_osn_TVRTKA_Item
            obj.Naziv = txt_name.Text.Trim
            obj.OIB = txt_oib.Text.Trim
            obj.Sifra = txt_sifra.Text.Trim
            obj.MB = txt_mb.Text.Trim
            obj.PorezniBroj = txt_porezni_broj.Text.Trim
            obj.IBAN = txt_iban.Text.Trim
            obj.Adresa = txt_address.Text.Trim
            obj.Adresa_Broj = txt_address_nr.Text.Trim
            obj.Mjesto_PostanskiBroj = txt_postanski_broj.Text.Trim
            obj.Mjesto = txt_place.Text.Trim
            obj.Drzava = txt_drzava.Text.Trim
            obj.Tel = txt_tel.Text.Trim
            obj.EMail = txt_email.Text.Trim
            obj.KontaktOsoba = txt_kontakt.Text.Trim
            obj.BrDanaOdgode = odgoda
            ' The stop flag is set only when the text equals str_D exactly.
            obj.StopLista = (txt_stop.Text = str_D)
            obj.Zabiljeska = txt_note.Text.Trim
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                ' Editing keeps the original ID from VarCurrentCompany, because no text box holds
                ' it.
                obj.ID = VarCurrentCompany.ID
                ' The object returned by the database call replaces the local one, so the caller
                ' receives the object as the save returned it.
                obj = var_DatabaseObject.DBase_Update_TVRTKE(obj)
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                obj = var_DatabaseObject.DBase_Insert_TVRTKE(obj)
            End If
            VarCurrentCompany = obj
            ' OK is set only after the save returns. If the save throws, the catch shows the error
            ' and the dialog stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim memSadr As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            memSadr.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Reuses the click handler to open the touch keyboard for the focused text box.
            ' Nothing happens if focus is on another kind of control.
            If TypeOf Me.ActiveControl Is TextBox Then txt_ALL_Click(Me.ActiveControl, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2597009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_UpDown_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click
        ' The down button moves forward through the fields and the up button moves backward,
        ' wrapping at either end.
        Me.SelectNextControl(Me.ActiveControl, sender Is UltraButton_down, True, True, True)
    End Sub

End Class
