''' <summary>
''' Upis, izmjena i pregled djelatnika. SetData mora biti pozvan prije prikaza; kod upisa i izmjene
''' lista postavlja frmParent, preko kojeg se provjerava da karticu (dj_barcode) nema drugi djelatnik.
''' Na OK (F9) djelatnik se sprema u bazu, a spremljeni objekt je u varCurrentDjelatnik.
''' </summary>
Public Class frm_Osnovno_DJELATNICI_Item

    ''' <summary>
    ''' Set by SetData to the passed employee, or to a new default one, and after a successful save
    ''' replaced by the object returned from the database call, so the caller reads the saved record
    ''' here after an OK result.
    ''' </summary>
    Public varCurrentDjelatnik As New cls_osn_DJELATNIK_Item
    ''' <summary>
    ''' Used only by the card check in UltraButton_OK_Click. When it is Nothing the duplicate-card
    ''' check is skipped and any card code is accepted.
    ''' </summary>
    Public frmParent As frm_Osnovno_DJELATNICI_List
    ''' <summary>
    ''' Set only in SetData. It picks the captions in SetAllStaticStrings, blocks F9 in read-only
    ''' mode and decides whether OK updates or inserts.
    ''' </summary>
    Private enum_FormMode As Enum_DialogMode

    ''' <summary>
    ''' Builds a new array on each access. Its order must match Vrijednosti and the podaci array in
    ''' SetData index by index, because SetData fills all three in one loop.
    ''' </summary>
    Private ReadOnly Property Polja As TextBox()
        Get
            Return {txt_name, txt_oznaka, txt_oib, txt_lozinka, txt_barcode, txt_address, txt_place, txt_tel, txt_mob, txt_status, txt_active, txt_note}
        End Get
    End Property

    ''' <summary>
    ''' Same order as Polja. In SetData lbl_lozinka and lbl_active are overwritten after the shared
    ''' loop.
    ''' </summary>
    Private ReadOnly Property Vrijednosti As Label()
        Get
            Return {lbl_name, lbl_oznaka, lbl_oib, lbl_lozinka, lbl_barcode, lbl_address, lbl_place, lbl_tel, lbl_mob, lbl_status, lbl_active, lbl_note}
        End Get
    End Property

    ''' <summary>
    ''' The four handlers are attached once here for all twelve text boxes, so a new input box must
    ''' also be added to Polja to get Enter/arrow navigation, the touch keyboard and focus
    ''' colouring.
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
            txt_lozinka.PasswordChar = "*"c
            ' Runs before SetData, so button visibility here depends only on the program type.
            ' SetData later hides the touch buttons again for a read-only view.
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_DJELATNICI_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Captions depend on enum_FormMode, so SetData must already have run when the form
            ' loads, or the title and hint lines stay empty.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_DJELATNICI_Item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Keys.F9
                    ' F9 saves only in new and edit modes. In read-only mode it is ignored.
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' natpisi, stat and polje are parallel arrays of fourteen entries. The two Nothing
            ' entries in polje sit at the positions of the start and end date captions, which have
            ' no text box.
            Dim natpisi() As String = {str_PT_IME_I_PREZIME, "Oznaka:", str_PT_OIB, "Lozinka:", "Kartica:", str_PT_ADRESA, str_PT_MJESTO, str_PT_TEL,
                                       str_PT_MOBITEL, str_PT_STATUS, "Početak rada:", "Završetak rada:", "Aktivan (D/N):", str_PT_NAPOMENA}
            Dim stat() As Label = {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat7, lbl_stat8, lbl_stat9, lbl_stat10,
                                   lbl_stat11, lbl_stat12, lbl_stat13, lbl_stat14}
            Dim polje() As TextBox = {txt_name, txt_oznaka, txt_oib, txt_lozinka, txt_barcode, txt_address, txt_place, txt_tel, txt_mob, txt_status,
                                      Nothing, Nothing, txt_active, txt_note}
            For i As Integer = 0 To stat.Length - 1
                stat(i).Text = natpisi(i)
                ' The Tag becomes the touch keyboard title, for example "Lozinka:" becomes
                ' "LOZINKA" after the trailing colon is trimmed and the text is upper-cased.
                If polje(i) IsNot Nothing Then polje(i).Tag = natpisi(i).TrimEnd(":"c).ToUpper
            Next
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = "DJELATNIK - PREGLED"
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = "ESC - Izlaz"
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = "DJELATNIK - IZMJENA"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = "DJELATNIK - UPIS"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal in_data As cls_osn_DJELATNIK_Item, ByVal ViewInfo As Enum_DialogMode)
        Try
            enum_FormMode = ViewInfo
            ' Without an employee the form starts with a new one that is active and whose work
            ' start date is today.
            If in_data Is Nothing Then in_data = New cls_osn_DJELATNIK_Item With {.Aktivan = True, .Datum_PocetakRada = Today}
            varCurrentDjelatnik = in_data
            ' The active flag is shown in the text box as the single letter str_D or str_N, the
            ' same value that txt_active_KeyPress writes and UltraButton_OK_Click compares.
            Dim podaci() As String = {in_data.Naziv, in_data.Oznaka, in_data.OIB, in_data.Lozinka, in_data.BarCode, in_data.Adresa, in_data.Mjesto,
                                      in_data.Tel1, in_data.Tel2, in_data.Status, If(in_data.Aktivan, str_D, str_N), in_data.Zabiljeska}
            ' Read-only mode shows the labels and hides the text boxes. The other modes do the
            ' reverse, so each field has exactly one visible control.
            Dim readOnlyView As Boolean = (enum_FormMode = Enum_DialogMode.VIEW_READONLY)
            For i As Integer = 0 To podaci.Length - 1
                Polja(i).Text = podaci(i)
                Vrijednosti(i).Text = podaci(i)
                Polja(i).Visible = Not readOnlyView
                Vrijednosti(i).Visible = readOnlyView
            Next
            ' Lozinka se u pregledu ne prikazuje.
            If in_data.Lozinka <> "" Then lbl_lozinka.Text = "****"
            ' The label shows the full word str_DA or str_NE, while the text box keeps the single
            ' letter.
            lbl_active.Text = If(in_data.Aktivan, str_DA, str_NE)

            ' An unset date equals the Date default and is shown as an empty combo through DBNull.
            ' Get_Datum maps an empty combo back to Nothing.
            cal_work_start.Value = If(in_data.Datum_PocetakRada = Nothing, CObj(DBNull.Value), CObj(in_data.Datum_PocetakRada))
            cal_work_end.Value = If(in_data.Datum_ZavrsetakRada = Nothing, CObj(DBNull.Value), CObj(in_data.Datum_ZavrsetakRada))
            ' Read-only labels show day.month.year with two-digit day and month, or stay empty
            ' when the date is not set.
            lbl_work_start.Text = If(in_data.Datum_PocetakRada = Nothing, "", in_data.Datum_PocetakRada.ToString("dd.MM.yyyy"))
            lbl_work_end.Text = If(in_data.Datum_ZavrsetakRada = Nothing, "", in_data.Datum_ZavrsetakRada.ToString("dd.MM.yyyy"))
            cal_work_start.Visible = Not readOnlyView
            cal_work_end.Visible = Not readOnlyView
            lbl_work_start.Visible = readOnlyView
            lbl_work_end.Visible = readOnlyView

            ' On PC the buttons stay hidden from Display_GUI. On other program types only the
            ' read-only view hides them. Cancel is not in this list, so it stays visible there.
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
            Dim frm As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin styles once from the constructor. Text boxes start in the lost-focus style
    ''' until one receives focus.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            For Each lbl As Label In {lbl_stat1, lbl_stat2, lbl_stat3, lbl_stat4, lbl_stat5, lbl_stat6, lbl_stat7, lbl_stat8, lbl_stat9, lbl_stat10,
                                      lbl_stat11, lbl_stat12, lbl_stat13, lbl_stat14}
                SET_GUI_FORMS_LABEL_STATIC(lbl)
            Next
            For Each lbl As Label In Vrijednosti
                SET_GUI_FORMS_LABEL_MAIN(lbl)
            Next
            SET_GUI_FORMS_LABEL_MAIN(lbl_work_start)
            SET_GUI_FORMS_LABEL_MAIN(lbl_work_end)
            For Each txt As TextBox In Polja
                SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt)
            Next
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(cal_work_start)
            SET_GUI_FORMS_ULTRA_CALENDAR_COMBO(cal_work_end)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Keyboard, UltraButton_up, UltraButton_down, UltraButton_OK, UltraButton_Cancel}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                ' Buttons are shown only when the program type is not PC, and the F-key hint lines
                ' only on PC, so each setup sees one way to operate the form.
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            ' Enter and Down move to the next tab stop and Up to the previous one, wrapping around
            ' at either end.
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Aktivnost je D ili N: D/N postavljaju vrijednost, svaka druga tipka daje N.
    ''' </summary>
    Private Sub txt_active_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_active.KeyPress
        ' Control keys such as Backspace pass through unchanged. Any printable key replaces the
        ' whole text with one letter: the first character of str_D gives D, and any other key, for
        ' example "x", gives N.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        txt_active.Text = If(Char.ToUpper(e.KeyChar) = CChar(str_D), str_D, str_N)
        ' Marks the key handled so the typed character itself is not inserted after the text was
        ' set.
        e.Handled = True
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As EventArgs)
        Try
            ' On PC typing is direct. Otherwise a click opens the full touch keyboard, passing the
            ' current text, the box's MaxLength and its Tag as the title.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Return
            Dim txtbox As TextBox = CType(sender, TextBox)
            memFrm_Touch_Keyboard_FULL.SetData(txtbox.Text, txtbox.MaxLength, CStr(txtbox.Tag))
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            ' On any result other than OK the text is left unchanged.
            If memFrm_Touch_Keyboard_FULL.DialogResult = System.Windows.Forms.DialogResult.OK Then txtbox.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            txtbox.Select()
            txtbox.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs)
        SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs)
        SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
    End Sub

    Private Function Get_Datum(ByVal in_Cal As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo) As Date
        ' An empty combo returns Nothing, the Date default, which the date check and SetData treat
        ' as not set. The time part of a chosen value is dropped.
        If in_Cal.Value Is Nothing OrElse IsDBNull(in_Cal.Value) Then Return Nothing
        Return CDate(in_Cal.Value).Date
    End Function

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            Dim err_Msg As String = ""
            Dim err_Ctrl As Control = Nothing
            Dim obj As New cls_osn_DJELATNIK_Item
            ' Only edit mode copies the existing ID. A new employee keeps the default ID, and the
            ' same ID is passed to the parent's card check.
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then obj.ID = varCurrentDjelatnik.ID
            obj.Naziv = txt_name.Text.Trim
            obj.Oznaka = txt_oznaka.Text.Trim
            obj.OIB = txt_oib.Text.Trim
            obj.Lozinka = txt_lozinka.Text.Trim
            obj.BarCode = txt_barcode.Text.Trim
            obj.Adresa = txt_address.Text.Trim
            obj.Mjesto = txt_place.Text.Trim
            obj.Tel1 = txt_tel.Text.Trim
            obj.Tel2 = txt_mob.Text.Trim
            obj.Status = txt_status.Text.Trim
            obj.Datum_PocetakRada = Get_Datum(cal_work_start)
            obj.Datum_ZavrsetakRada = Get_Datum(cal_work_end)
            obj.Aktivan = (txt_active.Text = str_D)
            obj.Zabiljeska = txt_note.Text.Trim

            ' The checks run in this order and only the first failure is reported, so an empty
            ' name together with a bad OIB shows only the name message. OIB and card are optional,
            ' but each is checked when filled in. Equal start and end dates pass.
            If obj.Naziv = "" Then
                err_Msg = "Ime i prezime djelatnika nije upisano!" : err_Ctrl = txt_name
            ElseIf obj.OIB <> "" AndAlso Not mod_public_Check_OIB_OK(obj.OIB) Then
                err_Msg = "OIB djelatnika nije ispravan!" : err_Ctrl = txt_oib
            ElseIf obj.Lozinka = "" Then
                err_Msg = "Lozinka djelatnika nije upisana!" : err_Ctrl = txt_lozinka
            ElseIf obj.BarCode <> "" AndAlso frmParent IsNot Nothing AndAlso frmParent.DjelatnikExistsWithCardCode(obj.ID, obj.BarCode) Then
                err_Msg = "Kartica je već dodijeljena drugom djelatniku!" : err_Ctrl = txt_barcode
            ElseIf obj.Datum_ZavrsetakRada <> Nothing AndAlso obj.Datum_PocetakRada <> Nothing AndAlso obj.Datum_ZavrsetakRada < obj.Datum_PocetakRada Then
                err_Msg = "Završetak rada je prije početka rada!" : err_Ctrl = cal_work_end
            End If
            ' On a validation error the form stays open with focus on the failing control, and
            ' nothing is saved.
            If err_Msg <> "" Then
                Dim memSadr As New frm_Pub_MESSAGEBOX(err_Msg, Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                err_Ctrl.Select()
                err_Ctrl.Focus()
                Return
            End If

            ' The database result replaces obj. In read-only mode neither branch runs, so nothing
            ' is written.
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                obj = var_DatabaseObject.DBase_Update_DJELATNIK(obj)
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                obj = var_DatabaseObject.DBase_Insert_DJELATNIK(obj)
            End If
            varCurrentDjelatnik = obj
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On a database exception DialogResult is not set, so the form stays open with the
            ' entered data.
            Dim memSadr As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            memSadr.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Forwards to the click handler only when a text box has focus. Otherwise nothing
            ' opens.
            If TypeOf Me.ActiveControl Is TextBox Then txt_ALL_Click(Me.ActiveControl, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2596009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_UpDown_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click
        ' The down button moves forward and the up button backward, the same way as the arrow keys
        ' in txt_All_KeyDown.
        Me.SelectNextControl(Me.ActiveControl, sender Is UltraButton_down, True, True, True)
    End Sub

End Class
