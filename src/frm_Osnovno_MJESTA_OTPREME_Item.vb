''' <summary>
''' Upis, izmjena i pregled mjesta otpreme. DisplayData_MJESTA_OTPREME mora biti pozvan prije
''' prikaza; na OK (F9) podatak se sprema u bazu, a spremljeni objekt je u var_CurrentMjestoOtpreme.
''' </summary>
Public Class frm_Osnovno_MJESTA_OTPREME_Item

    Public var_CurrentMjestoOtpreme As New cls_osn_MJESTO_OTPREME_Item
    Private enum_FormMode As Enum_DialogMode

    Public Sub New()
        Try
            InitializeComponent()
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_MJESTA_OTPREME_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Runs when the dialog is first shown, which is after DisplayData_MJESTA_OTPREME has
            ' set enum_FormMode, so the title and key hints match the mode. If the dialog is shown
            ' without that call, enum_FormMode keeps the enum's default value.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Osnovno_MJESTA_OTPREME_Item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case Keys.F9
                    ' Read-only mode never saves, so F9 is ignored there. UltraButton_OK_Click is
                    ' called with Nothing arguments because it does not use them.
                    If enum_FormMode <> Enum_DialogMode.VIEW_READONLY Then UltraButton_OK_Click(Nothing, Nothing)
                Case Keys.F10
                    memFrm_Calculator.ShowDialog()
                Case Keys.F11
                    memFrm_Calendar.ShowDialog()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            lbl_stat1.Text = "Oznaka:"
            lbl_stat2.Text = "Opis:"
            ' The Tag values become the caption of the on-screen keyboard in txt_ALL_Click.
            txt_oznaka.Tag = "OZNAKA MJESTA OTPREME"
            txt_note.Tag = "OPIS MJESTA OTPREME"
            UltraButton_OK.Text = str_Btn_PRIHVATI
            UltraButton_Cancel.Text = str_Btn_ODUSTANI
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = "MJESTO OTPREME - PREGLED"
                    ' Read-only mode has nothing to save, so the first hint line is cleared and
                    ' only ESC is offered.
                    lab_F_options_1.Text = ""
                    lab_F_options_2.Text = "ESC - Izlaz"
                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = "MJESTO OTPREME - IZMJENA"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
                Case Enum_DialogMode.VIEW_NEW
                    Me.Text = "MJESTO OTPREME - UPIS"
                    lab_F_options_1.Text = "F9 - Spremi    ESC - Izlaz"
                    lab_F_options_2.Text = "F10 - Kalkulator    F11 - Kalendar"
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub DisplayData_MJESTA_OTPREME(ByVal in_data As cls_osn_MJESTO_OTPREME_Item, ByVal ViewInfo As Enum_DialogMode)
        Try
            enum_FormMode = ViewInfo
            ' A Nothing item is replaced by an empty one, so new-entry mode starts with blank
            ' fields and the rest of the method always has an object to read from.
            If in_data Is Nothing Then in_data = New cls_osn_MJESTO_OTPREME_Item
            var_CurrentMjestoOtpreme = in_data

            ' Each value goes to both a text box, which is edited in new and edit modes, and a
            ' label, which is shown in read-only mode. SetView picks which one of each pair is
            ' visible.
            txt_oznaka.Text = in_data.Oznaka
            lbl_oznaka.Text = in_data.Oznaka
            txt_note.Text = in_data.Opis
            lbl_note.Text = in_data.Opis

            ' This must come after enum_FormMode is set. Only VIEW_READONLY shows the labels; the
            ' other modes show the text boxes.
            SetView(enum_FormMode = Enum_DialogMode.VIEW_READONLY)
        Catch ex As Exception
            ' Errors here are shown to the user as well as logged, unlike the key and load
            ' handlers of this form, which only log.
            Dim frm As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            SET_GUI_FORMS_LABEL_MAIN(lbl_oznaka)
            SET_GUI_FORMS_LABEL_MAIN(lbl_note)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_oznaka)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_note)
            ' The touch-screen buttons are shown only outside PC mode. In PC mode the F-key hint
            ' labels are shown instead.
            For Each btn As Infragistics.Win.Misc.UltraButton In {UltraButton_Keyboard, UltraButton_up, UltraButton_down, UltraButton_OK, UltraButton_Cancel}
                SET_GUI_FORMS_ULTRA_BUTTON(btn)
                btn.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC)
            Next
            lab_F_options_1.Visible = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            lab_F_options_2.Visible = lab_F_options_1.Visible
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' U pregledu se vide samo oznake (lbl_), u upisu i izmjeni polja za unos (txt_).
    ''' </summary>
    Private Sub SetView(ByVal ReadOnlyView As Boolean)
        ' Labels and text boxes swap, so exactly one of each pair is visible.
        lbl_oznaka.Visible = ReadOnlyView
        txt_oznaka.Visible = Not ReadOnlyView
        lbl_note.Visible = ReadOnlyView
        txt_note.Visible = Not ReadOnlyView
        ' In PC mode the buttons stay hidden as Display_GUI left them. Outside PC mode, OK and the
        ' input helpers disappear in read-only view. Cancel is not toggled here.
        If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM <> Enum_PROGRAM_TYPE.PC Then
            UltraButton_OK.Visible = Not ReadOnlyView
            UltraButton_Keyboard.Visible = Not ReadOnlyView
            UltraButton_up.Visible = Not ReadOnlyView
            UltraButton_down.Visible = Not ReadOnlyView
        End If
        If Not ReadOnlyView Then
            ' Focus goes to the first field so typing can start at once in new and edit modes.
            txt_oznaka.Select()
            txt_oznaka.Focus()
        End If
    End Sub

    Private Sub txt_All_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_oznaka.KeyDown, txt_note.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
                ' Enter and Down move forward to the next tab-stop control, and Up moves back. The
                ' last argument wraps from the last control to the first and back.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.Up Then
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_Click(sender As Object, e As EventArgs) Handles txt_oznaka.Click, txt_note.Click
        Try
            ' Tipkovnica na ekranu otvara se samo u touch načinu rada.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then Return
            Dim txtbox As TextBox = CType(sender, TextBox)
            ' The keyboard dialog starts with the current text, is limited to the box's MaxLength
            ' and shows its Tag as a caption. The text box changes only when that dialog ends with
            ' OK.
            memFrm_Touch_Keyboard_FULL.SetData(txtbox.Text, txtbox.MaxLength, CStr(txtbox.Tag))
            memFrm_Touch_Keyboard_FULL.ShowDialog()
            If memFrm_Touch_Keyboard_FULL.DialogResult = System.Windows.Forms.DialogResult.OK Then txtbox.Text = memFrm_Touch_Keyboard_FULL.keyboard_string
            txtbox.Select()
            txtbox.Focus()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub txt_ALL_GotFocus(sender As Object, e As EventArgs) Handles txt_oznaka.GotFocus, txt_note.GotFocus
        SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub txt_ALL_LostFocus(sender As Object, e As EventArgs) Handles txt_oznaka.LostFocus, txt_note.LostFocus
        SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(CType(sender, TextBox))
    End Sub

    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            ' A code made only of spaces counts as missing: '   ' trims to '' and the save stops
            ' with focus on the code field. DialogResult is left unset, so the dialog stays open.
            If txt_oznaka.Text.Trim = "" Then
                Dim memSadr As New frm_Pub_MESSAGEBOX("Oznaka mjesta otpreme nije upisana!", Enum_MessageBox.MSG_ERROR)
                memSadr.ShowDialog()
                txt_oznaka.Select()
                txt_oznaka.Focus()
                Return
            End If
            ' A fresh object is built from the trimmed fields, so '  A1 ' is saved and returned as
            ' 'A1'.
            Dim obj As New cls_osn_MJESTO_OTPREME_Item
            obj.Oznaka = txt_oznaka.Text.Trim
            obj.Opis = txt_note.Text.Trim
            If enum_FormMode = Enum_DialogMode.VIEW_EDIT Then
                ' Edit keeps the ID of the item given to DisplayData_MJESTA_OTPREME, while a new
                ' entry takes the ID that the insert returns. The database is written only in
                ' these two modes.
                obj.ID = var_CurrentMjestoOtpreme.ID
                var_DatabaseObject.DBase_Update_MJESTA_OTPREME(obj.ID, obj.Oznaka, obj.Opis)
            ElseIf enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                obj.ID = var_DatabaseObject.DBase_Insert_MJESTA_OTPREME(obj.Oznaka, obj.Opis)
            End If
            ' var_CurrentMjestoOtpreme is replaced only after the database call returns. If that
            ' call throws, the catch shows the message, the old object stays and the dialog
            ' remains open.
            var_CurrentMjestoOtpreme = obj
            ' Setting DialogResult closes the modal dialog and tells the caller to read
            ' var_CurrentMjestoOtpreme.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim memSadr As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            memSadr.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try
            ' Reuses the click handler for whichever text box has focus. If focus is elsewhere,
            ' nothing happens.
            If TypeOf Me.ActiveControl Is TextBox Then txt_ALL_Click(Me.ActiveControl, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2592009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_UpDown_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click
        ' The down button moves forward and the up button moves back through tab stops, with
        ' wrap-around, like the arrow keys in txt_All_KeyDown.
        Me.SelectNextControl(Me.ActiveControl, sender Is UltraButton_down, True, True, True)
    End Sub

End Class
