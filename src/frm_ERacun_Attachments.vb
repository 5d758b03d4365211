' Lets the user view and edit the extra e-invoice data on one invoice object: a business process
' code, a customer business unit code, an order number, and up to three PDF attachment paths. The
' caller constructs the form, which styles it and blanks every field, then calls setData with the
' invoice and shows the form as a modal dialog. Accepting (F9 or the OK button) runs
' StartOption_OK, which writes the trimmed box values back into CurRacun and closes with OK.
' Escape or Cancel closes without writing anything. On the PC program type, keys drive the form
' and the on-screen buttons are hidden; otherwise buttons and text-box clicks open the touch
' keyboard or the pickers.
Imports System.IO

Public Class Frm_ERacun_Attachments


    ''' <summary>
    ''' Set only by setData and written to only by StartOption_OK, so setData must run before the
    ''' user can accept.
    ''' </summary>
    Public CurRacun As cls_main_RACUN

    ''' <summary>
    ''' Refilled from mod_datatables_get_ERACUN_POSLOVNI_PROCESI on every process pick, and its
    ''' DefaultView is what the list dialog shows.
    ''' </summary>
    Dim PoslProcesi_DTable As DataTable


    ''' <summary>
    ''' These captions are copied onto the labels by SetAllStaticStrings, which the constructor
    ''' already runs, so changing one after construction only shows once SetAllStaticStrings is
    ''' called again.
    ''' </summary>
    Public str_PT_POSLOVNI_PROCES As String = "Poslovni proces:"
    Public str_PT_DATUM_ISPORUKE As String = "Datum isporuke:"
    Public str_PT_SIFRA_POSLOVNE_JEDINICE_KUPCA As String = "Šifra poslovne jedinice kupca:"
    Public str_PT_BROJ_NARUDZBENICE As String = "Broj Narudžbenice:"
    ''' <summary>
    ''' The same caption is used for all three attachment labels.
    ''' </summary>
    Public str_PT_DOKUMENT As String = "Dokument:"


    Public frm_ERacun_Dodatno_Lbl_Main As String = "DODATNE INFORMACIJE VEZANE UZ SLANJE ERAČUNA"
    Public frm_ERacun_Dodatno_Lbl_Descriptions As String = "Dodatni dokumenti uz eRačun su prateća dokumentacija (poput primke, otpremnice, ugovora, narudžbenice ili specifikacije) koja se u strukturiranom XML formatu prilaže uz osnovni eRačun. Oni služe za detaljnije obrazloženje stavki, potvrdu primitka robe ili usluge te se šalju putem informacijskog posrednika kako bi se osigurala cjelovitost dokumentacije."

    ''' <summary>
    ''' NORMAL is the hint for the free-text boxes and SELECT is the hint for boxes that also accept
    ''' F4; txt_ALL_GotFocus switches between them.
    ''' </summary>
    Public frm_ERacun_Dodatno_F_Options_NORMAL As String = "F9 - Prihvati    ESC - Odustani"
    Public frm_ERacun_Dodatno_F_Options_SELECT As String = "F4 - Odaberi    F9 - Prihvati    ESC - Odustani"

    ''' <summary>
    ''' Passed to the touch keyboard as its title so the user can see which field is being typed
    ''' into.
    ''' </summary>
    Public frm_ERacun_Dodatno_Keyboard_BROJ_NARUDZBENICE As String = "Broj narudžbenice"
    Public frm_ERacun_Dodatno_Keyboard_SIFRA_POSLOVNE_JEDINICE As String = "Šifra poslovne jedinice"


    ''' <summary>
    ''' InitializeComponent has to run first because Display_GUI and SetAllStaticStrings set
    ''' properties on the designer controls. ClearData then blanks the boxes so the form shows
    ''' nothing until setData is called.
    ''' </summary>
    Public Sub New()

        Try

            InitializeComponent()

            Display_GUI()
            SetAllStaticStrings()

            ClearData()

            ' This one dialog instance serves all three Select options, so each attachment can
            ' only be picked from *.pdf files.
            Me.OpenFileDialog_DOC.Filter = "PDF files (*.pdf)|*.pdf"

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560300" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' F9 accepts through the same path as the OK button. F10 and F11 open the shared calculator
    ''' and calendar dialogs. Escape sets DialogResult to Cancel, which closes the modal form and
    ''' leaves CurRacun untouched.
    ''' </summary>
    Private Sub Frm_ERacun_Attachments_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            Select Case e.KeyCode


                Case Keys.F9

                    StartOption_OK()

                    Exit Sub

                Case Keys.F10

                    'calculator
                    memFrm_Calculator.ShowDialog()

                    Exit Sub

                Case Keys.F11

                    memFrm_Calendar.ShowDialog()

                    Exit Sub

                Case Keys.Escape

                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                    Exit Sub


            End Select


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560301" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the three text fields and the three document link boxes from the invoice.
    ''' </summary>
    Public Sub setData(ByVal inObj As cls_main_RACUN)

        Try

            ' Kept so StartOption_OK can later write the edited values back into this same invoice
            ' object.
            Me.CurRacun = inObj


            Me.txt_poslovni_proces.Text = Me.CurRacun.Fisk2_POSLOVNI_PROCES
            Me.txt_sifra_poslovne_jedinice.Text = Me.CurRacun.Fisk2_SIFRA_POSLOVNE_JEDINICE
            Me.txt_broj_narudzbenice.Text = Me.CurRacun.Fisk2_BROJ_NARUDZBENICE

            Me.txt_link_DOC1.Text = Me.CurRacun.Fisk2_Add_Doc_PDF_Link_1
            Me.txt_link_DOC2.Text = Me.CurRacun.Fisk2_Add_Doc_PDF_Link_2
            Me.txt_link_DOC3.Text = Me.CurRacun.Fisk2_Add_Doc_PDF_Link_3


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560302" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Empties only the six text boxes. CurRacun is not reset, so a later accept still writes into
    ''' whatever invoice was last set.
    ''' </summary>
    Public Sub ClearData()


        Try

            Me.txt_link_DOC1.Text = ""
            Me.txt_link_DOC2.Text = ""
            Me.txt_link_DOC3.Text = ""


            Me.txt_poslovni_proces.Text = ""
            Me.txt_sifra_poslovne_jedinice.Text = ""
            Me.txt_broj_narudzbenice.Text = ""


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560303" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' The F-key hint starts as the NORMAL text. Focus changes replace it once a text box is
    ''' entered.
    ''' </summary>
    Public Sub SetAllStaticStrings()

        Try

            Me.Text = frm_ERacun_Dodatno_Lbl_Main
            Me.lbl_main.Text = frm_ERacun_Dodatno_Lbl_Main
            Me.lbl_description.Text = frm_ERacun_Dodatno_Lbl_Descriptions
            Me.lab_opt_F_Option.Text = frm_ERacun_Dodatno_F_Options_NORMAL


            Me.lbl_stat1.Text = str_PT_DOKUMENT
            Me.lbl_stat2.Text = str_PT_DOKUMENT
            Me.lbl_stat3.Text = str_PT_DOKUMENT
            Me.lbl_stat4.Text = str_PT_POSLOVNI_PROCES

            Me.lbl_stat7.Text = str_PT_SIFRA_POSLOVNE_JEDINICE_KUPCA
            Me.lbl_stat8.Text = str_PT_BROJ_NARUDZBENICE


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560304" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the skin colours and fonts to the form, labels, text boxes and buttons. It then sets
    ''' visibility by program type: on PC all nine buttons are hidden and the F-key hint is shown,
    ''' and on other types the buttons are shown and the hint is hidden.
    ''' </summary>
    Private Sub Display_GUI()

        Try

            'main form back round
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor

            'setting colors and fonts for main form labels
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)

            'static labels
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat4)

            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat7)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat8)

            'txtboxes
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_poslovni_proces)


            ' Every text box starts in the unfocused style. txt_ALL_GotFocus and txt_ALL_LostFocus
            ' then swap the style as focus moves.
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_link_DOC1)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_link_DOC2)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_link_DOC3)

            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_sifra_poslovne_jedinice)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_broj_narudzbenice)

            'options
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_opt_F_Option)

            'ultra buttons
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_POSLOVNI_PROCES)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DOC1_Select)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DOC2_Select)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DOC3_Select)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DOC1_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DOC2_Clear)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_DOC3_Clear)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            'hide buttons if PC program
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                'ultra buttons

                Me.UltraButton_POSLOVNI_PROCES.Visible = False

                Me.UltraButton_DOC1_Select.Visible = False
                Me.UltraButton_DOC2_Select.Visible = False
                Me.UltraButton_DOC3_Select.Visible = False

                Me.UltraButton_DOC1_Clear.Visible = False
                Me.UltraButton_DOC2_Clear.Visible = False
                Me.UltraButton_DOC3_Clear.Visible = False

                Me.UltraButton_OK.Visible = False

                Me.UltraButton_Cancel.Visible = False

                'options
                Me.lab_opt_F_Option.Visible = True

            Else
                'make buttons visible
                'ultra buttons
                Me.UltraButton_POSLOVNI_PROCES.Visible = True

                Me.UltraButton_DOC1_Select.Visible = True
                Me.UltraButton_DOC2_Select.Visible = True
                Me.UltraButton_DOC3_Select.Visible = True

                Me.UltraButton_DOC1_Clear.Visible = True
                Me.UltraButton_DOC2_Clear.Visible = True
                Me.UltraButton_DOC3_Clear.Visible = True

                Me.UltraButton_OK.Visible = True

                Me.UltraButton_Cancel.Visible = True

                'options
                Me.lab_opt_F_Option.Visible = False
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560304" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shared key handler for all six boxes. Enter and Down move forward, Up moves back. F4 opens
    ''' the picker for the process and attachment boxes and does nothing in the two free-text boxes.
    ''' Backspace in an attachment box clears the whole path instead of one character.
    ''' </summary>
    Private Sub txt_All_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sifra_poslovne_jedinice.KeyDown, txt_poslovni_proces.KeyDown, txt_link_DOC1.KeyDown, txt_link_DOC2.KeyDown, txt_link_DOC3.KeyDown, txt_broj_narudzbenice.KeyDown

        Try


            ' The handler is attached only to TextBox events, so the cast always holds. The box is
            ' then identified by its Name string.
            Dim selTextBox As TextBox = DirectCast(sender, TextBox)


            'handle all data
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then

                ' The arguments select forward, tab-stop controls only, nested controls included,
                ' and the last True wraps around at the end of the tab order.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf (e.KeyCode = Keys.Up) Then

                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

            ElseIf (e.KeyCode = Keys.F4) Then

                'open keyboard or other dialog
                Select Case selTextBox.Name

                    Case "txt_poslovni_proces"

                        StartOption_POSLOVNI_PROCES()

                    Case "txt_link_DOC1"

                        StartOption_DOC_1_SELECT()


                    Case "txt_link_DOC2"

                        StartOption_DOC_2_SELECT()

                    Case "txt_link_DOC3"

                        StartOption_DOC_3_SELECT()

                End Select

            ElseIf (e.KeyCode = Keys.Back) Then

                Select Case selTextBox.Name

                    Case "txt_link_DOC1"

                        StartOption_DOC_1_CLEAR()


                    Case "txt_link_DOC2"

                        StartOption_DOC_2_CLEAR()

                    Case "txt_link_DOC3"

                        StartOption_DOC_3_CLEAR()


                End Select


            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560305" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' On PC the click is ignored, so typing and F4 are the only input there. On other program
    ''' types, the two free-text boxes open the full touch keyboard, and the process and attachment
    ''' boxes open the same pickers as F4.
    ''' </summary>
    Private Sub txt_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sifra_poslovne_jedinice.Click, txt_poslovni_proces.Click, txt_link_DOC1.Click, txt_link_DOC2.Click, txt_link_DOC3.Click, txt_broj_narudzbenice.Click

        Try


            'if NO-TOUCH
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Exit Sub

            End If

            'if TOUCH - block keyboard
            Dim selTextBox As TextBox = DirectCast(sender, TextBox)

            Select Case selTextBox.Name

                Case "txt_broj_narudzbenice"


                    ' The shared keyboard form is reloaded on every use with the current text, the
                    ' box MaxLength and a caption, so it always starts from what the box already
                    ' holds.
                    memFrm_Touch_Keyboard_FULL.SetData(Me.txt_broj_narudzbenice.Text, Me.txt_broj_narudzbenice.MaxLength, frm_ERacun_Dodatno_Keyboard_BROJ_NARUDZBENICE)

                    memFrm_Touch_Keyboard_FULL.ShowDialog()

                    ' The box text is replaced only when the keyboard closes with OK, so
                    ' cancelling keeps the old value. Focus is returned to the box in both cases.
                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        Me.txt_broj_narudzbenice.Text = memFrm_Touch_Keyboard_FULL.keyboard_string

                    End If

                    Me.txt_broj_narudzbenice.Select()
                    Me.txt_broj_narudzbenice.Focus()


                Case "txt_sifra_poslovne_jedinice"

                    memFrm_Touch_Keyboard_FULL.SetData(Me.txt_sifra_poslovne_jedinice.Text, Me.txt_sifra_poslovne_jedinice.MaxLength, frm_ERacun_Dodatno_Keyboard_SIFRA_POSLOVNE_JEDINICE)
                    memFrm_Touch_Keyboard_FULL.ShowDialog()

                    If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                        Me.txt_sifra_poslovne_jedinice.Text = memFrm_Touch_Keyboard_FULL.keyboard_string

                    End If

                    Me.txt_sifra_poslovne_jedinice.Select()
                    Me.txt_sifra_poslovne_jedinice.Focus()


                Case "txt_poslovni_proces"

                    'call option
                    StartOption_POSLOVNI_PROCES()


                Case "txt_link_DOC1"

                    'call option
                    StartOption_DOC_1_SELECT()

                Case "txt_link_DOC2"


                    'call option
                    StartOption_DOC_2_SELECT()

                Case "txt_link_DOC3"

                    StartOption_DOC_3_SELECT()


                Case Else

                    'NONE

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560306" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Switches the box to the focused style and picks the F-key hint. The four boxes with an F4
    ''' action get the SELECT hint, and the rest get the NORMAL hint.
    ''' </summary>
    Private Sub txt_ALL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sifra_poslovne_jedinice.GotFocus, txt_poslovni_proces.GotFocus, txt_link_DOC1.GotFocus, txt_link_DOC2.GotFocus, txt_link_DOC3.GotFocus, txt_broj_narudzbenice.GotFocus

        Try


            Dim selTextBox As TextBox = DirectCast(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_GOT_FOCUS(selTextBox)

            Select Case selTextBox.Name

                Case "txt_link_DOC1", "txt_link_DOC2", "txt_link_DOC3", "txt_poslovni_proces"
                    Me.lab_opt_F_Option.Text = frm_ERacun_Dodatno_F_Options_SELECT
                Case "txt_sifra_poslovne_jedinice", "txt_broj_narudzbenice"
                    Me.lab_opt_F_Option.Text = frm_ERacun_Dodatno_F_Options_NORMAL
                Case Else
                    Me.lab_opt_F_Option.Text = frm_ERacun_Dodatno_F_Options_NORMAL

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("68560307" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Counterpart of txt_ALL_GotFocus that puts back the unfocused style.
    ''' </summary>
    Private Sub txt_ALL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sifra_poslovne_jedinice.LostFocus, txt_poslovni_proces.LostFocus, txt_link_DOC1.LostFocus, txt_link_DOC2.LostFocus, txt_link_DOC3.LostFocus, txt_broj_narudzbenice.LostFocus

        Try


            Dim selTextBox As TextBox = DirectCast(sender, TextBox)
            SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(selTextBox)


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340812" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Routes every button click by the control's Name to the same StartOption methods the keys
    ''' use. A renamed button would no longer match any Case, so its click would do nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        UltraButton_POSLOVNI_PROCES.Click,
        UltraButton_DOC1_Select.Click, UltraButton_DOC2_Select.Click, UltraButton_DOC3_Select.Click, UltraButton_DOC1_Clear.Click, UltraButton_DOC2_Clear.Click, UltraButton_DOC3_Clear.Click,
    UltraButton_OK.Click, UltraButton_Cancel.Click

        Try

            Dim SelBtn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case SelBtn.Name


                Case "UltraButton_POSLOVNI_PROCES"

                    StartOption_POSLOVNI_PROCES()

                Case "UltraButton_DOC1_Select"

                    StartOption_DOC_1_SELECT()

                Case "UltraButton_DOC1_Clear"

                    StartOption_DOC_1_CLEAR()

                Case "UltraButton_DOC2_Select"

                    StartOption_DOC_2_SELECT()


                Case "UltraButton_DOC2_Clear"

                    StartOption_DOC_2_CLEAR()


                Case "UltraButton_DOC3_Select"

                    StartOption_DOC_3_SELECT()


                Case "UltraButton_DOC3_Clear"

                    StartOption_DOC_3_CLEAR()

                Case "UltraButton_OK"

                    StartOption_OK()

                Case "UltraButton_Cancel"

                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452505" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the business process list and, on OK, puts the chosen row's "Oznaka" value into the
    ''' process box. Cancelling leaves the box unchanged.
    ''' </summary>
    Public Sub StartOption_POSLOVNI_PROCES()

        Try

            ' Fetched again on every call, so the list reflects the current table contents each
            ' time it opens.
            Me.PoslProcesi_DTable = mod_datatables_get_ERACUN_POSLOVNI_PROCESI()

            ' The Using block disposes the list form when the pick ends, including on the early
            ' Exit Sub after a cancel.
            Using LS As frm_Pub_LIST_SELECT_MEDIUM = New frm_Pub_LIST_SELECT_MEDIUM

            LS.enum_FormSelectMedData = Enum_SelectListMedium.POSLOVNI_PROCESI

            LS.SetData(Me.PoslProcesi_DTable.DefaultView)

            LS.ShowDialog()

            If LS.DialogResult = Windows.Forms.DialogResult.OK Then

                ' The cell value goes through the DB-to-app text conversion before it is shown,
                ' instead of being assigned raw.
                Me.txt_poslovni_proces.Text = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(LS.sel_Row.Cells("Oznaka").Value)

                Me.txt_poslovni_proces.Select()
                Me.txt_poslovni_proces.Focus()

            Else

                Exit Sub
            End If

            End Using

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Stores only the full path of the chosen PDF in the first attachment box; the file itself is
    ''' not opened here. Cancelling the dialog keeps any existing path.
    ''' </summary>
    Public Sub StartOption_DOC_1_SELECT()

        Try

            If OpenFileDialog_DOC.ShowDialog = Windows.Forms.DialogResult.OK Then

                'load file data in textbox
                Me.txt_link_DOC1.Text = OpenFileDialog_DOC.FileName

                Me.txt_link_DOC1.Select()
                Me.txt_link_DOC1.Focus()
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452506" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Empties the first attachment path and returns focus to its box so keyboard navigation
    ''' carries on from there.
    ''' </summary>
    Public Sub StartOption_DOC_1_CLEAR()

        Try

            Me.txt_link_DOC1.Text = ""

            Me.txt_link_DOC1.Select()
            Me.txt_link_DOC1.Focus()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452506" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same as StartOption_DOC_1_SELECT, but for the second attachment box.
    ''' </summary>
    Public Sub StartOption_DOC_2_SELECT()

        Try

            If OpenFileDialog_DOC.ShowDialog = Windows.Forms.DialogResult.OK Then

                'load file data in textbox
                Me.txt_link_DOC2.Text = OpenFileDialog_DOC.FileName

                Me.txt_link_DOC2.Select()
                Me.txt_link_DOC2.Focus()
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452506" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Same as StartOption_DOC_1_CLEAR, but for the second attachment box.
    ''' </summary>
    Public Sub StartOption_DOC_2_CLEAR()

        Try

            Me.txt_link_DOC2.Text = ""

            Me.txt_link_DOC2.Select()
            Me.txt_link_DOC2.Focus()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452506" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Same as StartOption_DOC_1_SELECT, but for the third attachment box.
    ''' </summary>
    Public Sub StartOption_DOC_3_SELECT()

        Try


            If OpenFileDialog_DOC.ShowDialog = Windows.Forms.DialogResult.OK Then

                'load file data in textbox
                Me.txt_link_DOC3.Text = OpenFileDialog_DOC.FileName

                Me.txt_link_DOC3.Select()
                Me.txt_link_DOC3.Focus()
            End If


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452506" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same as StartOption_DOC_1_CLEAR, but for the third attachment box.
    ''' </summary>
    Public Sub StartOption_DOC_3_CLEAR()

        Try

            Me.txt_link_DOC3.Text = ""

            Me.txt_link_DOC3.Select()
            Me.txt_link_DOC3.Focus()


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("14452506" & vbNewLine & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Copies all six boxes into CurRacun with surrounding spaces trimmed, so "  PO-12  " is stored
    ''' as "PO-12". An empty box stores an empty string, which overwrites any earlier value on the
    ''' invoice.
    ''' </summary>
    Public Sub StartOption_OK()

        Try

            CurRacun.Fisk2_POSLOVNI_PROCES = Me.txt_poslovni_proces.Text.Trim()

            CurRacun.Fisk2_SIFRA_POSLOVNE_JEDINICE = Me.txt_sifra_poslovne_jedinice.Text.Trim()
            CurRacun.Fisk2_BROJ_NARUDZBENICE = Me.txt_broj_narudzbenice.Text.Trim()

            CurRacun.Fisk2_Add_Doc_PDF_Link_1 = Me.txt_link_DOC1.Text.Trim()
            CurRacun.Fisk2_Add_Doc_PDF_Link_2 = Me.txt_link_DOC2.Text.Trim()
            CurRacun.Fisk2_Add_Doc_PDF_Link_3 = Me.txt_link_DOC3.Text.Trim()


            ' This runs only after all six assignments succeed. If one throws, the form stays open
            ' and the fields already assigned keep their new values.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Exit Sub

        Catch ex As Exception
        End Try

    End Sub


End Class
