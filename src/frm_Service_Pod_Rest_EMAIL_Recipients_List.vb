' Maintains a list of email recipient addresses, each with an integer sort index, and shows them
' in a grid bound to a DataView sorted by that index. A caller passes a settings object to
' InitCurrentConfig. The add, edit, delete and reindex actions, started from buttons or function
' keys, change rows through the view or the grid and mark the form dirty. When the form closes
' while dirty, the view's rows are copied into a fresh settings object, which replaces the shared
' recipients config and is serialized to a file in the application directory. The licence program
' type chooses the layout: PC mode hides the touch buttons and shows the function-key labels, and
' other types do the reverse.
Imports BluePOSM.mod_ULTRAGRID_MAIN
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_PUBLIC_FUNCTIONS
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_FILESYSTEM
Imports BluePOSM.mod_STARTUP
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_GUI_MAIN
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_INPUT


Public Class frm_Service_Pod_Rest_EMAIL_Recipients_List

#Region " GLOBAL VARIABLES "
    ' *************************************************
    ' ******* public Global VARIABLES *****************
    ' *************************************************
    Public Var_CurrentObj As cls_settings_email_recipients

    ' *************************************************
    ' ******* private Global VARIABLES *****************
    ' *************************************************
    Public Emails_DView As DataView
    ''' <summary>
    ''' Set to True after each successful add, edit, delete or reindex, and read only in
    ''' FormClosing. No shown code resets it, so after the first change every later close of this
    ''' instance saves again.
    ''' </summary>
    Private IsFormDirty As Boolean
#End Region

#Region " START FORM "
    ''' <summary>
    ''' Styling and language strings are applied here, but no data is bound yet. Emails_DView stays
    ''' Nothing until InitCurrentConfig runs, so the list actions must not be used before that call.
    ''' </summary>
    Public Sub New()
        Try
            Me.InitializeComponent()
            Me.Display_GUI()
            Me.SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760000" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region " MAIN FUNKCTIONS "
    ''' <summary>
    ''' Any close saves pending changes, whatever the DialogResult, so both Escape and the Cancel
    ''' button keep edits. The copy is made twice: once here, and again inside SaveNewConfigParams
    ''' from the view that the first copy installed. Both copies hold the same rows.
    ''' </summary>
    Private Sub frm_Service_Podesavanje_Email_Recipients_List_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If IsFormDirty Then
                Var_CurrentObj = GetNew_ListObj()
                SaveNewConfigParams()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760002" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Service_Podesavanje_Email_Recipients_List_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F2 reindexes, F5 adds, F6 edits and F8 deletes, matching the on-screen buttons. F10
            ' and F11 open the shared calculator and calendar dialogs.
            Select Case e.KeyCode
                Case Keys.F2
                    StartOption_IZMJENA_INDEX()

                Case Keys.F5
                    StartOption_UNOS_EMAIL()

                Case Keys.F6
                    StartOption_IZMJENA_EMAIL()

                Case Keys.F8
                    StartOption_BRISANJE_EMAIL()

                Case Keys.F10
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    memFrm_Calendar.ShowDialog()

                Case Keys.Escape
                    ' On a modally shown form, setting DialogResult closes it. That still runs
                    ' FormClosing, so a dirty list is saved even on Escape.
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Return
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760003" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' The window title and the headline label use the same localized string.
            Me.Text = frm_EmailRecipients_Lbl_Main
            lbl_main.Text = frm_EmailRecipients_Lbl_Main
            lbl_description.Text = frm_EmailRecipients_Lbl_Description
            lbl_F_options_1.Text = frm_EmailRecipients_Foption_1
            lbl_F_options_2.Text = frm_EmailRecipients_Foption_2

            ' ---------------------- BUTTONS ---------------------------------
            UltraButton_IZMJENA_INDEX.Text = str_Btn_IZMJENA_INDEX

            UltraButton_UPIS_EMAIL.Text = str_Btn_UNOS_EMAIL
            UltraButton_IZMJENA_EMAIL.Text = str_Btn_IZMJENA_EMAIL
            UltraButton_BRISI_EMAIL.Text = str_Btn_BRISI_EMAIL
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760004" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The grid is bound to the DefaultView of the caller's own table, so every edit changes
    ''' inObj's DataTable directly rather than a copy.
    ''' </summary>
    Public Sub InitCurrentConfig(ByVal inObj As cls_settings_email_recipients)
        Try
            Var_CurrentObj = inObj
            Emails_DView = Var_CurrentObj.Emails_DTable.DefaultView
            ' Sorting on SortIndex means that changing a row's index or adding a row reorders the
            ' grid at once. Rows with equal indexes sit together.
            Emails_DView.Sort = "SortIndex"
            UltraGrid_Main.DataSource = Emails_DView
            ' The grid caption shows the localized title followed by the visible row count, for
            ' example "title 4". The add and delete actions repeat this line to keep the count
            ' current.
            UltraGrid_Main.Text = frm_EmailRecipients_gridCaption & " " & Emails_DView.Count
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760005" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a standalone settings object whose table holds only the Email_Address and SortIndex
    ''' columns. Rows are copied in the view's sorted order, so the saved table is already ordered
    ''' by index. For example, indexes 3, 1 and 2 in the view come out as 1, 2, 3.
    ''' </summary>
    Public Function GetNew_ListObj() As cls_settings_email_recipients
        Dim NewList_cls As cls_settings_email_recipients

        Try
            NewList_cls = New cls_settings_email_recipients
            NewList_cls.Emails_DTable = New DataTable

            ' ------------- COLUMNS -----------------
            NewList_cls.Emails_DTable.Columns.Add("Email_Address", System.Type.GetType("System.String"))
            NewList_cls.Emails_DTable.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))

            ' Reading through the view rather than the table means rows deleted in the grid are
            ' left out, because a DefaultView lists only current rows by default.
            For x As Integer = 0 To Emails_DView.Count - 1
                NewList_cls.Emails_DTable.Rows.Add( _
                                                Emails_DView(x)("Email_Address"), _
                                                Emails_DView(x)("SortIndex"))
            Next

            ' After the copy, the form's view points at the new table. That view has no sort and
            ' is not the grid's data source, so later copies read from the new table.
            Emails_DView = NewList_cls.Emails_DTable.DefaultView
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760006" & vbCrLf & ex.ToString)
            ' On any failure the caller gets Nothing instead of a partly filled object.
            NewList_cls = Nothing
        End Try

        Return NewList_cls
    End Function

    ''' <summary>
    ''' The copy replaces the program-wide recipients setting first. Only then is that same object
    ''' written to disk under the application directory.
    ''' </summary>
    Public Sub SaveNewConfigParams()
        Try
            varConfig_EMAIL_RECIPIENTS = GetNew_ListObj()

            ' ----------------- SAVE OBJECT ------------------------------
            modFile_SaveObject_Serialized(varConfig_EMAIL_RECIPIENTS, app_directory & "\" & str_CONFIG_FILE_NAME_Email_Recipients)

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760007" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region " GUI FUNCTIONS "
    ''' <summary>
    ''' Applies the shared skin to labels, grid and buttons, then sets visibility by program type.
    ''' Call it before data is bound, as the constructor does.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            ' --------------- frm_Service_Podesavanje_Email_Recipients_List ------------------------
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_2)

            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            ' ---------------------- ULTRA BUTTONS ---------------------------------
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_UPIS_EMAIL)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IZMJENA_EMAIL)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BRISI_EMAIL)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IZMJENA_INDEX)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)


            ' ---------------------- CHECK VERSION --------------------------------
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' PC mode works from the keyboard: all on-screen action, Cancel and navigation
                ' buttons are hidden, the F-key hint labels are shown instead, and the grid fills
                ' the form.
                Me.UltraButton_UPIS_EMAIL.Visible = False
                Me.UltraButton_IZMJENA_EMAIL.Visible = False
                Me.UltraButton_BRISI_EMAIL.Visible = False
                Me.UltraButton_IZMJENA_INDEX.Visible = False

                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                lbl_F_options_1.Visible = True
                lbl_F_options_2.Visible = True

                Me.UltraGrid_Main.Dock = DockStyle.Fill
            Else
                ' In non-PC modes the touch buttons are shown and the F-key hints hidden. The grid
                ' keeps its designer docking.
                Me.UltraButton_UPIS_EMAIL.Visible = True
                Me.UltraButton_IZMJENA_EMAIL.Visible = True
                Me.UltraButton_BRISI_EMAIL.Visible = True
                Me.UltraButton_IZMJENA_INDEX.Visible = True

                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                lbl_F_options_1.Visible = False
                lbl_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760008" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region " CONTROL EVENTS "
    ''' <summary>
    ''' The buttons only delegate to the same StartOption methods the function keys call, so
    ''' behaviour stays identical for touch and keyboard.
    ''' </summary>
    Private Sub UltraButton_UPIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_UPIS_EMAIL.Click
        Try
            StartOption_UNOS_EMAIL()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760009" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_IZMJENA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_IZMJENA_EMAIL.Click
        Try
            StartOption_IZMJENA_EMAIL()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760010" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_BRISI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_BRISI_EMAIL.Click
        Try
            StartOption_BRISANJE_EMAIL()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760011" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_IZMJENA_INDEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_IZMJENA_INDEX.Click
        Try
            StartOption_IZMJENA_INDEX()
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760012" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' The Cancel button returns OK while Escape returns Cancel. Either way FormClosing
            ' saves a dirty list.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760013" & vbCrLf & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All four scroll buttons share this handler. The helper receives the clicked button's Name,
    ''' so the buttons are told apart only by their names.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            Dim UltraButtonClicked As Infragistics.Win.Misc.UltraButton
            UltraButtonClicked = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, UltraButtonClicked.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760014" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection highlight on whichever row becomes active, including rows
            ' activated by the navigation buttons.
            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760015" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is first hidden and made read-only. Then only the two data columns get
            ' headers, widths and alignment, so any other column in the source stays hidden.
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "Email_Address", str_GridHeader_EMAIL, "", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "SortIndex", str_GridHeader_SORT, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 1)

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760016" & vbCrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region " EMAILS EVENTS "
    ''' <summary>
    ''' Asks for a new address of at most 50 characters. It rejects cancel, empty input and a failed
    ''' format check, then appends the address with SortIndex 1.
    ''' </summary>
    Public Sub StartOption_UNOS_EMAIL()
        Try
            Dim EmailToAdd As String
            Dim NewRow As DataRowView
            Dim blnIsFormatOK As Boolean

            ' ------------ INSERT VALUES ------------------------------------
            EmailToAdd = mod_Input_INSERT_TEXT("", 50, frm_EmailRecipients_Msg_InsertEmail)
            ' The input helper returns a sentinel string on cancel. Comparing against it ends the
            ' action without a message.
            If EmailToAdd = str_SYS_KEYBOARD_CANCELED Then Return         ' ********* EXIT FUNCTION FOR CANCEL

            ' Repaints the form after the input dialog closes and before any message box can
            ' appear.
            Me.Refresh()
            Application.DoEvents()

            ' ------------- CHECK ---------------------
            If EmailToAdd = "" Then
                Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(frm_EmailRecipients_Msg_EmailEmpty, Enum_MessageBox.MSG_ERROR)
                frm_MessageBox.ShowDialog()
                Return
            End If

            ' ------------- CHECK ---------------------
            blnIsFormatOK = mod_public_Check_Email_Address(EmailToAdd)
            If Not blnIsFormatOK Then
                Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(EmailToAdd & " - " & frm_EmailRecipients_Msg_EmailFormatError, Enum_MessageBox.MSG_ERROR)
                frm_MessageBox.ShowDialog()
                Return
            End If

            ' ---------- ADD ----------------------
            NewRow = Emails_DView.AddNew
            NewRow("Email_Address") = EmailToAdd
            NewRow("SortIndex") = 1
            NewRow.EndEdit()
            mod_ultra_grid_SelectRow(UltraGrid_Main, "Email_Address", EmailToAdd)
            UltraGrid_Main.Text = frm_EmailRecipients_gridCaption & " " & Emails_DView.Count
            ' -------------------------- SET DIRTY ---------------------------
            IsFormDirty = True

        Catch ex As Exception
            ' The error is logged twice, once with the numeric code and once without. The user
            ' sees a message derived from the exception text.
            mod_log_ErrorFileWrite("46599760017" & vbCrLf & ex.ToString)
            Dim DBase_ErrorMessage = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(DBase_ErrorMessage, Enum_MessageBox.MSG_ERROR)
            frm_MessageBox.ShowDialog()
            mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Edits only the address of the active row. Validation matches the add action: cancel, empty
    ''' and bad format all stop before anything changes.
    ''' </summary>
    Public Sub StartOption_IZMJENA_EMAIL()
        Try
            Dim EmailInList As String
            Dim EmailToEdit As String
            Dim SelUltraGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow
            Dim frm_Izmjena As New frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni
            Dim objEmails As New cls_settings_email_senders_prilagodeni
            Dim blnIsFormatOK As Boolean

            ' ************ Is Row Selected ? ****************************
            If UltraGrid_Main.ActiveRow Is Nothing Then Return     ' *********** EXIT SUB 
            SelUltraGridRow = UltraGrid_Main.ActiveRow

            ' ************ INSERT NEW EMAIL *************
            EmailInList = mod_convert_data_DB_To_APP_Get_TEXT(SelUltraGridRow.Cells("Email_Address").Value)
            ' The current address is passed as the starting text, so the user edits it rather than
            ' retyping it.
            EmailToEdit = mod_Input_INSERT_TEXT(EmailInList, 50, frm_EmailRecipients_Msg_InsertEmail)
            If EmailToEdit = str_SYS_KEYBOARD_CANCELED Then Return         ' ********* EXIT FUNCTION FOR CANCEL
            Me.Refresh()
            Application.DoEvents()

            ' ------------- CHECK ---------------------
            If EmailToEdit = "" Then
                Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(frm_EmailRecipients_Msg_EmailEmpty, Enum_MessageBox.MSG_ERROR)
                frm_MessageBox.ShowDialog()
                Return
            End If

            ' ------------- CHECK ---------------------
            blnIsFormatOK = mod_public_Check_Email_Address(EmailToEdit)
            If Not blnIsFormatOK Then
                Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(EmailToEdit & " - " & frm_EmailRecipients_Msg_EmailFormatError, Enum_MessageBox.MSG_ERROR)
                frm_MessageBox.ShowDialog()
                Return
            End If

            ' ------------- INSERT TO TABLE -------------
            SelUltraGridRow.Cells("Email_Address").Value = EmailToEdit
            UltraGrid_Main.UpdateData()
            mod_ultra_grid_SelectRow(UltraGrid_Main, "Email_Address", EmailToEdit)
            UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(SelUltraGridRow)
            ' -------------------------- SET DIRTY ---------------------------
            IsFormDirty = True

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760018" & vbCrLf & ex.ToString)
            Dim DBase_ErrorMessage = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(DBase_ErrorMessage, Enum_MessageBox.MSG_ERROR)
            frm_MessageBox.ShowDialog()
            mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the active row only after the user confirms with OK. Any other answer from the
    ''' question dialog leaves the list unchanged.
    ''' </summary>
    Public Sub StartOption_BRISANJE_EMAIL()
        Dim SelUltraGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim objEmails As New cls_settings_email_senders_prilagodeni

        Try
            ' ************ Is Row Selected ? ****************************
            If UltraGrid_Main.ActiveRow Is Nothing Then Return     ' *********** EXIT SUB 

            ' *********** ASK DELETE ***********************
            Dim frm_MSGBOX As New frm_Pub_MESSAGEBOX(frm_EmailRecipients_Msg_AskDelete, Enum_MessageBox.MSG_QUESTION)
            frm_MSGBOX.ShowDialog()
            If frm_MSGBOX.DialogResult <> Windows.Forms.DialogResult.OK Then Return

            Me.Refresh()
            Application.DoEvents()

            SelUltraGridRow = UltraGrid_Main.ActiveRow
            ' The position is captured before deletion so the selection can move to the row that
            ' takes that slot. After deleting row 2 of 5, for example, the former row 3 is
            ' selected.
            Dim IndexRow As Integer = SelUltraGridRow.Index

            ' The False argument suppresses the grid's own delete prompt, because confirmation was
            ' already asked above.
            SelUltraGridRow.Delete(False)
            mod_ultra_grid_SelectRow(UltraGrid_Main, IndexRow)
            ' The view's count excludes the deleted row, so the caption drops by one.
            UltraGrid_Main.Text = frm_EmailRecipients_gridCaption & " " & Emails_DView.Count
            ' -------------------------- SET DIRTY ---------------------------
            IsFormDirty = True

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760019" & vbCrLf & ex.ToString)
            Dim DBase_ErrorMessage = mod_public_Get_DBase_ErrorMessage(ex.ToString)

            Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(DBase_ErrorMessage, Enum_MessageBox.MSG_ERROR)
            frm_MessageBox.ShowDialog()
            mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the SortIndex of the active row. PC mode uses the numeric input form and other modes
    ''' use the shared touch number keyboard. Closing either dialog without OK leaves the row
    ''' unchanged.
    ''' </summary>
    Public Sub StartOption_IZMJENA_INDEX()
        Try
            Dim IndexInList As Integer
            Dim EmailInList As String
            Dim SelUltraGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow
            Dim frm_Izmjena As New frm_Service_Pod_Rest_EMAIL_Sender_Prilagodeni

            ' ************ Is Row Selected ? ****************************
            If UltraGrid_Main.ActiveRow Is Nothing Then Return     ' *********** EXIT SUB 
            SelUltraGridRow = UltraGrid_Main.ActiveRow

            ' ************ INSERT NEW INDEX *************
            IndexInList = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(SelUltraGridRow.Cells("SortIndex").Value))
            EmailInList = mod_convert_data_DB_To_APP_Get_TEXT(SelUltraGridRow.Cells("Email_Address").Value)

            ' -------------- SHOW KEYBOARD -------------------------
            Dim newIndex As Integer = 1
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim frm_Input_NR As New frm_Input_NUMBER(frm_EmailRecipients_Msg_EditIndex, IndexInList, Enum_InsertNumber.NR_INTEGER)
                frm_Input_NR.ShowDialog()

                If frm_Input_NR.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim newValue As Integer
                    newValue = CInt(frm_Input_NR.newValue)
                    ' A returned -1 becomes 1. Other values, including zero or negatives, are
                    ' stored as entered.
                    If newValue = -1 Then newValue = 1

                    newIndex = newValue
                Else
                    Return
                End If

            Else
                memFrm_Touch_Keyboard_NUMBER.SetData(IndexInList, frm_EmailRecipients_Msg_EditIndex, False)
                memFrm_Touch_Keyboard_NUMBER.ShowDialog()

                If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim newValue As Double

                    ' The touch keyboard returns a Double. CInt rounds it to the nearest integer,
                    ' with halves going to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
                    newValue = memFrm_Touch_Keyboard_NUMBER.keyboard_Value
                    If newValue = -1 Then newValue = 1

                    newIndex = CInt(newValue)
                Else
                    Return
                End If
            End If

            ' ----------------- UPDATE --------------------------
            Me.Refresh()
            Application.DoEvents()

            ' The sorted view re-sorts on the new value, so the row can jump. Giving indexes 1, 2,
            ' 3 a new value of 5 for the first row moves it to the bottom.
            SelUltraGridRow.Cells("SortIndex").Value = newIndex
            UltraGrid_Main.UpdateData()
            ' Because the row may have moved, it is found again by its email address rather than
            ' by its old position, then scrolled into view.
            mod_ultra_grid_SelectRow(UltraGrid_Main, "Email_Address", EmailInList)
            UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(SelUltraGridRow)
            ' -------------------------- SET DIRTY ---------------------------
            IsFormDirty = True

        Catch ex As Exception
            mod_log_ErrorFileWrite("46599760020" & vbCrLf & ex.ToString)
            Dim DBase_ErrorMessage = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_MessageBox As New frm_Pub_MESSAGEBOX(DBase_ErrorMessage, Enum_MessageBox.MSG_ERROR)
            frm_MessageBox.ShowDialog()
            mod_log_ErrorFileWrite(ex.ToString)
        End Try
    End Sub
#End Region

End Class
