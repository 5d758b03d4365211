' A modal picker that lists predefined notes from a caller-supplied settings object in a grid and
' returns the chosen note's text. The caller creates the form, which styles itself and fills its
' labels, then calls InitCurrentConfig to bind the table's default view, sorted by SortIndex,
' before showing it. Keys and touch buttons both lead to the three StartOption methods. Each
' closes the dialog by setting DialogResult: OK after copying the active row's note into
' SelNapomena, Retry for the keyboard option, Cancel otherwise. Which controls are visible depends
' on whether the licensed program type is PC.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinScrollBar

Public Class Frm_Select_Napomena_ARTIKAL
    ''' <summary>
    ''' Set only by InitCurrentConfig; its Napomene_DTable is the grid's data source.
    ''' </summary>
    Public Var_CurrentObj As cls_settings_predef_napomene_artikal
    ''' <summary>
    ''' This is the table's DefaultView, so the sort set on it is also seen by anything else bound
    ''' to that same default view.
    ''' </summary>
    Public Napomene_DView As DataView
    ''' <summary>
    ''' Written only by StartOption_OK just before it returns OK; on Retry or Cancel it keeps
    ''' whatever it held before.
    ''' </summary>
    Public SelNapomena As String

#Region "SETTINGS - DEFINES"
    ''' <summary>
    ''' These texts are public fields applied once by SetAllStaticStrings in the constructor, so
    ''' changing them afterwards has no effect until SetAllStaticStrings runs again.
    ''' </summary>
    Public frm_Djel_PredNapArtikal_Lbl_Main As String = "LISTA PREDEFINIRANIH NAPOMENA ZA ARTIKAL"
    Public frm_Djel_PredNapArtikal_Foption_1 As String = "F6 - Ručni unos"
    Public frm_Djel_PredNapArtikal_Foption_2 As String = "ENTER - Prihvati    ESC - Odustani"

    ''' <summary>
    ''' Shown in a timed message box when OK is chosen while the grid has no active row.
    ''' </summary>
    Public frm_Djel_PredNapArtikal_Msg_Error_NoSelectedNapomena As String = "Akcija nije dozvoljena! Nije odabrana ni jedna napomena u listi!"
#End Region

#Region "CONSTRUCTOR - DESTRUCTOR"
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Styling runs before the texts are set, and both run after InitializeComponent
            ' because they touch designer controls; an exception is only logged, so the form can
            ' open partly styled.
            Display_GUI()

            ' Add any initialization after the InitializeComponent() call.
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760000" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "FORM - KeyDown"
    Private Sub Frm_PREDEF_NAPOMENE_ARTIKAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter and Escape close the dialog through DialogResult, while F10 and F11 open the
            ' shared calculator and calendar modally and return here without changing the result.
            Select Case e.KeyCode
                Case Keys.F6
                    StartOption_KEYBOARD()

                Case Keys.Enter
                    StartOption_OK()

                Case Keys.F10
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    StartOption_CANCEL()

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760003" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "FORM - SetAllStaticStrings"
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_Djel_PredNapArtikal_Lbl_Main
            lbl_main.Text = frm_Djel_PredNapArtikal_Lbl_Main

            lbl_F_options_1.Text = frm_Djel_PredNapArtikal_Foption_1
            lbl_F_options_2.Text = frm_Djel_PredNapArtikal_Foption_2
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760004" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "FORM - INIT Current Config"
    ''' <summary>
    ''' Must be called before the form is shown: without it the grid has no rows and OK always
    ''' reports that nothing is selected.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_predef_napomene_artikal)
        Try
            Var_CurrentObj = inObj
            Napomene_DView = Var_CurrentObj.Napomene_DTable.DefaultView
            ' Requires a SortIndex column; if it is missing, the exception skips the binding below
            ' and the grid stays empty.
            Napomene_DView.Sort = "SortIndex"
            UltraGrid_Main.DataSource = Napomene_DView

            ' The caption shows the view's row count, e.g. a table with three rows gives the
            ' prefix followed by 3; any RowFilter already on the default view lowers that count.
            UltraGrid_Main.Text = str_PT_BROJ_STAVKI_U_LISTI & " " & Napomene_DView.Count
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760005" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "GUI DISPLAY"
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_2)

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Keyboard)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' On PC the touch buttons are hidden, the F-key hint labels are shown and the grid
            ' fills the form; otherwise the reverse, and the grid keeps its designer docking.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraButton_Keyboard.Visible = False
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True
                UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill
            Else
                UltraButton_Keyboard.Visible = True
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760008" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "FORM - Button OK & Cancle Click"
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            StartOption_CANCEL()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All three buttons log the same error code, so the log does not show which button failed.
    ''' </summary>
    Private Sub UltraButton_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            StartOption_OK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Keyboard.Click
        Try
            StartOption_KEYBOARD()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760013" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "FORM - Button NAVIGATION Click"
    ''' <summary>
    ''' The button's Name is what the navigation helper receives, so renaming these buttons in the
    ''' designer changes what it is given.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                        UltraButton_down.Click, _
                                                        UltraButton_up.Click, _
                                                        UltraButton_page_up.Click, _
                                                        UltraButton_page_down.Click
        Try
            Dim tmpBtn As Infragistics.Win.Misc.UltraButton
            tmpBtn = CType(sender, Infragistics.Win.Misc.UltraButton)

            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, tmpBtn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760014" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main - AfterRowActivate"
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, so the highlighted row is the one
            ' StartOption_OK reads; when no row is active, the exception is only logged.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760015" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UltraGrid_Main - Initialize Layout"
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is first hidden and made read-only, so only the Napomene column set up
            ' below is shown.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            UltraGrid_Main.DisplayLayout.Override.RowSizing = RowSizing.AutoFree
            ' Rows grow to fit wrapped note text, up to nine lines each.
            UltraGrid_Main.DisplayLayout.Override.RowSizingAutoMaxLines = 9
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 10

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("Napomene").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Napomene", str_GridHeader_NAPOMENA, "", 230, HAlign.Left, HAlign.Left, 0)
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760016" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "START OPTION - Keyboard & OK & Cancel"
    Public Sub StartOption_KEYBOARD()
        Try
            ' Closes the dialog without setting SelNapomena, so the caller must handle the
            ' keyboard option itself.
            DialogResult = Windows.Forms.DialogResult.Retry
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760017" & vbNewLine & ex.ToString)

            Dim displayMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)

            Dim frm As New frm_Pub_MESSAGEBOX(displayMessage, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            mod_log_ErrorFileWrite(ex.ToString) 'pozivamo opet da bi se upisalo u ErrorLog
        End Try
    End Sub

    Public Sub StartOption_OK()
        Try
            ' Reads the active row, not the selected rows; AfterRowActivate keeps these in step.
            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                'kopiraj podatke u varijable
                SelNapomena = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("Napomene").Value)

                DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' With no active row the dialog stays open and DialogResult is left unchanged.
                Dim frm As New frm_Pub_MESSAGEBOX_TIMER(frm_Djel_PredNapArtikal_Msg_Error_NoSelectedNapomena, Enum_MessageBox.MSG_ERROR)
                frm.ShowDialog()

                Exit Sub
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760018" & vbNewLine & ex.ToString)

            ' On failure the error is logged with its code, shown to the user, then logged again
            ' in raw form.
            Dim displayMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)

            Dim frm As New frm_Pub_MESSAGEBOX(displayMessage, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            mod_log_ErrorFileWrite(ex.ToString) 'pozivamo opet da bi se upisalo u ErrorLog
        End Try
    End Sub

    Public Sub StartOption_CANCEL()
        Try
            ' Setting DialogResult closes the form when it was opened with ShowDialog.
            DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760019" & vbNewLine & ex.ToString)

            Dim displayMessage As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)

            Dim frm As New frm_Pub_MESSAGEBOX(displayMessage, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()

            mod_log_ErrorFileWrite(ex.ToString) 'pozivamo opet da bi se upisalo u ErrorLog
        End Try
    End Sub
#End Region

End Class
