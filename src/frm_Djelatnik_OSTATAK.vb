''' <summary>
''' Ostatak novca za vracanje kupcu: djelatnik upisuje primljeni iznos, forma pokazuje razliku do
''' iznosa racuna (i na displayu kupca). Otvara se nakon zakljucka racuna (varConfig_OSTATAK_CALCULATOR)
''' i prilagodenom opcijom OSTATAK_ZA_VRACANJE. Pozivatelj zove SetData prije ShowDialog.
''' </summary>
Public Class frm_Djelatnik_OSTATAK

#Region " VARIABLES "
    ''' <summary>
    ''' The receipt amount stays 0 until SetData sets it, and every change calculation subtracts it.
    ''' </summary>
    Dim CurIznosRacuna As Double = 0
#End Region

#Region " NEW / LOAD "

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            Display_GUI()
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720950" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_OSTATAK_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' On PC the cursor goes straight to the received-amount field. On touch the number
            ' keyboard opens as soon as the form appears.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                txt_primljeno.Select()
                txt_primljeno.Focus()
            Else
                Call StartOption_UNOS_PRIMLJENO()
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720951" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Djelatnik_OSTATAK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape closes with OK, the same result as the OK button, so the caller always
                ' sees OK.
                DialogResult = Windows.Forms.DialogResult.OK
            ElseIf e.KeyCode = Keys.Enter Then
                ' SuppressKeyPress keeps Enter from also reaching the textbox as a keystroke.
                e.SuppressKeyPress = True
                Call StartOption_IZRACUN()
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720952" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " PUBLIC FUNCTIONS "

    ''' <summary>
    ''' Iznos racuna od kojega se racuna ostatak.
    ''' </summary>
    Public Sub SetData(ByVal in_value As Double)
        Try
            CurIznosRacuna = in_value
            lbl_iznos_racuna.Text = CurIznosRacuna.ToString("####,##0.00")
            ' The received amount and the change are cleared, so reopening the form does not show
            ' the previous customer's figures.
            txt_primljeno.Text = ""
            lbl_ostatak.Text = ""
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720953" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat3)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat4)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_iznos_racuna)
            Call SET_GUI_FORMS_LABEL_OK(lbl_ostatak)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(txt_primljeno)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)

            ' PC blagajna radi tipkovnicom (ENTER / ESC), touch gumbima.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Keyboard.Visible = False
                UltraButton_OK.Visible = False
                lab_F_options.Visible = True
            Else
                UltraButton_Keyboard.Visible = True
                UltraButton_OK.Visible = True
                lab_F_options.Visible = False
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720954" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ostatak = primljeno - iznos racuna, na dvije decimale. Negativan ostatak znaci da primljeni iznos
    ''' nije dovoljan i prikazuje se kao greska.
    ''' </summary>
    Private Sub StartOption_IZRACUN()
        Try
            If txt_primljeno.Text.Trim = "" Then Exit Sub

            ' For example, a receipt of 37.40 with 50 received gives 12.60 on the OK style, while
            ' 30 received gives -7.40 on the error style. The typed text is also rewritten in the
            ' same two-decimal format.
            Dim tmpPrimljeno As Double = mod_convert_data_STRING_To_DOUBLE(txt_primljeno.Text.Trim)
            Dim tmpOstatak As Double = mod_Zakljucak_Get_OSTATAK(CurIznosRacuna, tmpPrimljeno)

            txt_primljeno.Text = tmpPrimljeno.ToString("####,##0.00")
            lbl_ostatak.Text = tmpOstatak.ToString("####,##0.00")
            If tmpOstatak < 0 Then
                Call SET_GUI_FORMS_LABEL_ERROR(lbl_ostatak)
            Else
                Call SET_GUI_FORMS_LABEL_OK(lbl_ostatak)
            End If

            ' The customer display shows the receipt total on one row and the change on the other.
            DisplayKupacObj.DISPLAY_TEXT_UP2DOWN2(str_PT_UK, CurIznosRacuna.ToString("####,##0.00"), "OSTATAK", tmpOstatak.ToString("####,##0.00"))
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720955" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub StartOption_UNOS_PRIMLJENO()
        Try
            ' The number keyboard's prompt reuses the caption of lbl_stat3.
            memFrm_Touch_Keyboard_NUMBER.SetData(-1, lbl_stat3.Text, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The value is written as formatted text, and StartOption_IZRACUN then parses that
                ' text again. The format here and the conversion there must therefore agree.
                txt_primljeno.Text = memFrm_Touch_Keyboard_NUMBER.keyboard_Value.ToString("####,##0.00")
                Call StartOption_IZRACUN()
            End If
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("7720956" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Call StartOption_UNOS_PRIMLJENO()
    End Sub

    Private Sub UltraButton_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txt_primljeno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_primljeno.KeyPress
        ' Slova se ne upisuju u iznos.
        If Char.IsLetter(e.KeyChar) Then e.Handled = True
    End Sub

#End Region

End Class
