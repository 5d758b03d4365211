' Shows a modal dialog that lists predefined invoice notes from a settings object's table, sorted
' by SortIndex, and lets the user pick one. The caller passes the settings object to
' InitCurrentConfig; until then the grid has no data source. Enter or the OK button copies the
' active row's Napomene text into SelNapomena and closes the dialog with OK. F6 or the keyboard
' button closes it with Retry, and Escape or Cancel closes it with Cancel. Display_GUI decides by
' program type whether on-screen buttons or the F-key hint labels are shown.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

Public Class Frm_Select_Napomena_RACUN

    ''' <summary>
    ''' Settings object passed to InitCurrentConfig; its Napomene_DTable supplies the grid rows.
    ''' </summary>
    Public Var_CurrentObj As cls_settings_predef_napomene_racun
    ''' <summary>
    ''' This is the table's DefaultView, the one view instance the table keeps, so its Sort setting
    ''' also applies to other code that reads DefaultView.
    ''' </summary>
    Public Napomene_DView As DataView    'GRID DataView

    ''' <summary>
    ''' Filled only when StartOption_OK finds an active row. After a Retry or Cancel result it keeps
    ''' its earlier value, which is Nothing on a new form.
    ''' </summary>
    Public SelNapomena As String    'Predefinirana napomena koja se vraca

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   CONSTANTS OF LABELS
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public frm_Djel_PredNapRacun_Lbl_Main As String = "LISTA PREDEFINIRANIH NAPOMENA ZA RAČUN"
    ''' <summary>
    ''' Hint text for the PC layout, where the on-screen buttons are hidden and these labels list
    ''' the keys instead.
    ''' </summary>
    Public frm_Djel_PredNapRacun_Foption_1 As String = "F6 - Ručni unos"
    Public frm_Djel_PredNapRacun_Foption_2 As String = "ENTER - Prihvati    ESC - Odustani"

    Public frm_Djel_PredNapRacun_Msg_Error_NoSelectedNapomena As String = "Akcija nije dozvoljena! Nije odabrana ni jedna napomena u listi!"

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   FORM EVENTS
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub New()
        ' Display_GUI and SetAllStaticStrings both touch controls that InitializeComponent
        ' creates, so they must run after it. Each has its own Try, so a failure in one does not
        ' skip the other. Only a failure in InitializeComponent lands in this Catch and skips
        ' both.
        MyBase.New()

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            SetAllStaticStrings()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Frm_PREDEF_NAPOMENE_RACUN_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter and Escape go through the same StartOption_* methods as the OK and Cancel
            ' buttons, so keyboard and button paths always give the same result.
            Select Case e.KeyCode
                Case Keys.F6 : StartOption_KEYBOARD()                       '   RUCNI UNOS
                Case Keys.Enter : StartOption_OK()                          '   OK
                ' F10 and F11 open the shared calculator and calendar forms modally on top of this
                ' dialog, without closing it.
                Case Keys.F10 : memFrm_Calculator.ShowDialog()
                Case Keys.F11 : memFrm_Calendar.ShowDialog()

                Case Keys.Escape : StartOption_CANCEL()                     '   ESCAPE

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   SET LABEL CONTROL
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub SetAllStaticStrings()
        Try
            ' The window caption and the headline label show the same text.
            Me.Text = frm_Djel_PredNapRacun_Lbl_Main
            lbl_main.Text = frm_Djel_PredNapRacun_Lbl_Main                 '   LABEL

            lbl_F_options_1.Text = frm_Djel_PredNapRacun_Foption_1      '   LABEL - F OPTIONS 1
            lbl_F_options_2.Text = frm_Djel_PredNapRacun_Foption_2      '   LABEL - F OPTIONS 2

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''   INIT CONFIG VALUES
    ''++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_predef_napomene_racun)
        Try
            Var_CurrentObj = inObj
            ' If the settings object or its table is Nothing, this line throws. The Catch then
            ' logs the error and leaves the grid unbound.
            Napomene_DView = Var_CurrentObj.Napomene_DTable.DefaultView
            ' The table must have a SortIndex column. Otherwise setting Sort throws before
            ' DataSource is assigned, and the grid stays empty.
            Napomene_DView.Sort = "SortIndex"

            UltraGrid_Main.DataSource = Napomene_DView
            ' The count is taken once at binding time. With 5 rows in the view, the caption is the
            ' prefix text followed by " 5". Later changes to the table do not update it.
            UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   SUBS - GUI
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub Display_GUI()
        Try
            ' Only styling is applied here; visibility depends on the program-type switch below.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            '------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            '------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)
            '------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            '------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            '------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            '------------------------------------------------------------------------
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)
            '------------------------------------------------------------------------
            Select Case varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM
                Case Enum_PROGRAM_TYPE.PC
                    UltraButton_Keyboard.Visible = False
                    UltraButton_OK.Visible = False
                    UltraButton_Cancel.Visible = False
                    UltraButton_page_up.Visible = False
                    UltraButton_up.Visible = False
                    UltraButton_down.Visible = False
                    UltraButton_page_down.Visible = False

                    lbl_F_options_1.Visible = True
                    lbl_F_options_2.Visible = True

                    UltraGrid_Main.Dock = DockStyle.Fill

                Case Else
                    UltraButton_Keyboard.Visible = True
                    UltraButton_OK.Visible = True
                    UltraButton_Cancel.Visible = True
                    UltraButton_page_up.Visible = True
                    UltraButton_up.Visible = True
                    UltraButton_down.Visible = True
                    UltraButton_page_down.Visible = True

                    lbl_F_options_1.Visible = False
                    lbl_F_options_2.Visible = False

                    '------------------------------------------------------------------------------
            End Select
            '------------------------------------------------------------------------
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   ULTRAGUI EVENTS
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        ' The three button handlers share one log tag, so a log entry does not tell them apart.
        Try : StartOption_CANCEL() : Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString) : End Try
    End Sub
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try : StartOption_OK() : Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString) : End Try
    End Sub
    Private Sub UltraButton_Keyboard_Click(sender As Object, e As EventArgs) Handles UltraButton_Keyboard.Click
        Try : StartOption_KEYBOARD() : Catch ex As Exception : mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString) : End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click
        Try
            ' DirectCast needs every wired sender to be an UltraButton. The helper receives the
            ' button's Name, so renaming a navigation button in the designer changes what it is
            ' given.
            Dim CurrButton As UltraButton = DirectCast(sender, UltraButton)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CurrButton.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   GRID EVENTS
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selects whichever row becomes active, including through the navigation buttons, so
            ' the highlight follows the row that OK would return.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760015" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' The helper runs first; the lines after it set up band, header and row options, and
            ' the final call configures only the Napomene column.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True

            ' Rows size themselves to their content, up to 9 lines, so long notes stay readable
            ' without the cell growing unbounded.
            UltraGrid_Main.DisplayLayout.Override.RowSizing = RowSizing.AutoFree
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 9

            '--------------------------------------------------------------------------------------
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 10
            '--------------------------------------------------------------------------------------

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Napomene").CellMultiLine = DefaultableBoolean.True
            ' Sets the column header text and a width of 230, with the header and the cells both
            ' left-aligned.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Napomene", str_GridHeader_NAPOMENA, "", 230, HAlign.Left, HAlign.Left, 0)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760016" & vbNewLine & ex.ToString)
        End Try

    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '   START OPTIONS
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Sub StartOption_KEYBOARD()
        Try
            ' Setting DialogResult closes the modal form. Retry is distinct from OK and Cancel, so
            ' the caller can tell a request for manual entry apart from a pick or an abort.
            DialogResult = Windows.Forms.DialogResult.Retry
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760017" & vbNewLine & ex.ToString)
            Dim ErrMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim DlgMsgBox As New frm_Pub_MESSAGEBOX(ErrMsg, Enum_MessageBox.MSG_ERROR)
            DlgMsgBox.ShowDialog()
            ' The exception text ends up in the log twice: first with the numeric tag, then on its
            ' own.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_OK()
        Try
            ' The active row decides the result, not just a selected row. With no active row, for
            ' example on an empty list, the dialog stays open and only a timed error box is shown.
            If UltraGrid_Main.ActiveRow IsNot Nothing = True Then
                ' The raw cell value goes through the conversion helper before being stored, so
                ' the caller receives it as application text rather than the database value.
                SelNapomena = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("Napomene").Value)
                DialogResult = DialogResult.OK
            Else
                Dim MyMsgBOX As New frm_Pub_MESSAGEBOX_TIMER(frm_Djel_PredNapRacun_Msg_Error_NoSelectedNapomena, Enum_MessageBox.MSG_ERROR)
                MyMsgBOX.ShowDialog()

            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760018" & vbNewLine & ex.ToString)
            Dim ErrMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim DlgMsgBox As New frm_Pub_MESSAGEBOX(ErrMsg, Enum_MessageBox.MSG_ERROR)
            DlgMsgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CANCEL()
        Try
            ' Cancel leaves SelNapomena unchanged, so the caller should check DialogResult before
            ' reading it.
            DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("46599760019" & vbNewLine & ex.ToString)
            Dim ErrMsg As String = mod_PUBLIC_FUNCTIONS.mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim DlgMsgBox As New frm_Pub_MESSAGEBOX(ErrMsg, Enum_MessageBox.MSG_ERROR)
            DlgMsgBox.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub
End Class
