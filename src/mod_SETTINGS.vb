''' <summary>
''' Edits and reads application settings held as grid rows, where each row carries an ID, a type
''' code, a name, a description and a value. The public row editor reads the type code and opens a
''' matching input dialog. Text and number settings get a desktop or touch variant, chosen from the
''' licence's program type. The entry then passes through a per-ID validator that clamps or replaces
''' it, and the result is written back into the row's Settings_Value cell. Lookup functions later
''' scan the rows by ID to read values back. The ForGrid formatters produce the same display text
''' the editors write, including empty text for 0 and -1.
''' </summary>
Module mod_SETTINGS

    ''' <summary>
    ''' Builds an unpopulated table with the five columns that the rest of the module reads by name.
    ''' On any exception it logs and returns Nothing, so a caller must check the result before
    ''' binding it.
    ''' </summary>
    Function mod_settings_Get_Settings_DTable_Empty() As DataTable
        Try

            Dim dt As New DataTable
            dt.Columns.Add("Settings_ID", Type.GetType("System.Int32"))
            dt.Columns.Add("Settings_Type", Type.GetType("System.Int32"))
            dt.Columns.Add("Settings_Name", Type.GetType("System.String"))
            dt.Columns.Add("Settings_Description", Type.GetType("System.String"))
            ' Settings_Value is typed Object because the editors store mixed content. Text,
            ' decimal, folder, font and Yes/No settings are stored as strings. Integer settings
            ' are stored as Integer values, or as an empty string for "no value".
            dt.Columns.Add("Settings_Value", Type.GetType("System.Object"))
            mod_settings_Get_Settings_DTable_Empty = dt

        Catch ex As Exception
            ' The numeric prefix marks which handler wrote the entry in the error file.
            mod_log_ErrorFileWrite("24309009" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Entry point for editing one settings row. Type codes map to editors as follows: 1 text, 2
    ''' integer, 3 decimal, 4 Yes/No, 5 folder, 6 font. Returns True only when the user confirmed a
    ''' dialog and the cell was rewritten. A cancelled dialog or an unknown type code returns False
    ''' and leaves the cell as it was; an exception also returns False.
    ''' </summary>
    Function mod_settings_E_D_I_T___R_O_W(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try

            ' Any converted type code outside 1 through 6 falls to Case Else and returns False
            ' without opening a dialog.
            Select Case mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)

                Case 1
                    ' Text, integer and decimal settings have separate desktop and touch editors.
                    ' Any program type other than PC uses the touch editor.
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_PC_TEXT(inRow)
                    Else
                        mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_TOUCH_TEXT(inRow)
                    End If
                Case 2
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_PC_INTEGER(inRow)
                    Else
                        mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_TOUCH_INTEGER(inRow)
                    End If
                Case 3
                    If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                        mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_PC_DOUBLE(inRow)
                    Else
                        mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_TOUCH_DOUBLE(inRow)
                    End If
                ' Yes/No, folder and font settings use the same editor whatever the program type.
                Case 4
                    mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_YES_NO(inRow)
                Case 5
                    mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_FILE_PATH(inRow)
                Case 6
                    mod_settings_E_D_I_T___R_O_W = mod_settings_Insert_FONT(inRow)
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309017" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the Yes/No dialog preset from the current cell and stores str_DA or str_NE. Any
    ''' current value other than str_DA, including an empty cell, opens as No. A dialog closed with
    ''' neither Yes nor No returns False and keeps the old value. After a logged exception the
    ''' function ends without a Return, so it yields False, the Boolean default.
    ''' </summary>
    Private Function mod_settings_Insert_YES_NO(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Value").Value)
            Dim inVal As Boolean
            If log_Value = str_DA Then
                inVal = True
            Else
                inVal = False
            End If
            ' Using disposes the form once its result has been read, so each call gets a fresh
            ' dialog.
            Using frm As New frm_Input_DA_NE(log_Name, inVal)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
                inRow.Cells("Settings_Value").Value = str_DA
                Return True
            ElseIf frm.DialogResult = Windows.Forms.DialogResult.No Then
                inRow.Cells("Settings_Value").Value = str_NE
                Return True
            Else
                Return False
            End If
            End Using
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309018" & vbNewLine & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Desktop decimal editor. It shows the number form in double mode with the current value,
    ''' passes the entry through mod_settings_Check_DOUBLE and writes the result as formatted text.
    ''' A -1 from the check means the value was rejected, and the cell is cleared to an empty string
    ''' instead.
    ''' </summary>
    Private Function mod_settings_Insert_PC_DOUBLE(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Cells("Settings_Value").Value)
            Using frm As New frm_Input_NUMBER(log_Name, log_Value, Enum_InsertNumber.NR_DOUBLE)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' For ID 400, entering 0.5 returns -1, so the cell becomes empty. Entering 150000
                ' is capped to 100000 and stored as "100,000.00" with the current culture's
                ' separators. IDs other than 400 pass through unchanged.
                Dim newVal As Double = mod_settings_Check_DOUBLE(log_ID, frm.newValue)
                ' A -1 here can only come from the ID 400 rule, or from another ID where the user
                ' typed exactly -1.
                If newVal = -1 Then
                    inRow.Cells("Settings_Value").Value = ""
                Else
                    ' The cell receives text, not a Double. The format always gives two decimals
                    ' and group separators, so 1234.5 becomes "1,234.50".
                    inRow.Cells("Settings_Value").Value = newVal.ToString("####,##0.00")
                End If

                Return True
            Else
                Return False
            End If
            End Using
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309019" & vbNewLine & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Desktop integer editor. It seeds the number form with the current value, clamps the entry
    ''' with mod_settings_Check_INTEGER and stores the number itself in the cell. A result of -1 is
    ''' treated as "no value" and stored as an empty string. The exception is ID 203, whose allowed
    ''' range runs from -23 to 23 and so must keep -1 as a real value.
    ''' </summary>
    Private Function mod_settings_Insert_PC_INTEGER(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Value").Value)
            Dim goodNegative As Boolean
            ' goodNegative marks the one setting, 203, where -1 is a legitimate entry rather than
            ' the empty marker.
            If log_ID = 203 Then
                goodNegative = True
            Else
                goodNegative = False
            End If
            Using frm As New frm_Input_NUMBER(log_Name, log_Value, Enum_InsertNumber.NR_INTEGER)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim newVal As Integer = mod_settings_Check_INTEGER(log_ID, frm.newValue)
                ' ID 203 with -1 stays -1. ID 7200 with -1 passes the check as -1, and the cell is
                ' emptied. ID 7200 with -5 is raised to 0 and stored as 0. An ID with no rule that
                ' receives -1 is also emptied.
                If newVal = -1 Then
                    If goodNegative Then
                        inRow.Cells("Settings_Value").Value = newVal
                    Else
                        inRow.Cells("Settings_Value").Value = ""
                    End If
                Else
                    inRow.Cells("Settings_Value").Value = newVal
                End If
                Return True
            Else
                Return False
            End If
            End Using
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309020" & vbNewLine & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Desktop text editor. It opens the text form with the setting name, the number 200 and the
    ''' current text, then stores the entry after mod_settings_Check_STRING, which alters only ID
    ''' 8601. Cancelling leaves the cell unchanged and returns False.
    ''' </summary>
    Private Function mod_settings_Insert_PC_TEXT(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            ' log_ID is read through the text helper and converted implicitly to Integer. A
            ' non-numeric ID throws here, and the handler logs it.
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Value").Value)
            Using frm As New frm_Input_TEXT(log_Name, 200, log_Value)
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' For ID 8601 the stored value is forced to "N" or "P". For any other ID the text
                ' is stored as typed.
                inRow.Cells("Settings_Value").Value = mod_settings_Check_STRING(log_ID, frm.newValue)
                Return True
            Else
                Return False
            End If
            End Using
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309021" & vbNewLine & ex.ToString)
        End Try
    End Function

    '###############################################################

    Private Function mod_settings_Insert_TOUCH_DOUBLE(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        ' Touch decimal editor. It reuses the shared memFrm_Touch_Keyboard_NUMBER instance rather
        ' than a new form, so SetData must run before each ShowDialog to replace whatever the
        ' previous caller left. The third argument is False for every decimal setting. Result
        ' handling matches the desktop decimal editor: -1 clears the cell, otherwise the value is
        ' stored as two-decimal text.
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(inRow.Cells("Settings_Value").Value)
            memFrm_Touch_Keyboard_NUMBER.SetData(log_Value, log_Name, False)
            memFrm_Touch_Keyboard_NUMBER.ShowDialog()
            ' Only OK commits. Any other result returns False and leaves the cell unchanged.
            If memFrm_Touch_Keyboard_NUMBER.DialogResult = Windows.Forms.DialogResult.OK Then
                ' keyboard_Value is read from the form after it closes and is used only on OK.
                Dim keyboard_Value As Double = memFrm_Touch_Keyboard_NUMBER.keyboard_Value


                Dim newVal As Double = mod_settings_Check_DOUBLE(log_ID, keyboard_Value)
                If newVal = -1 Then
                    inRow.Cells("Settings_Value").Value = ""
                Else
                    inRow.Cells("Settings_Value").Value = newVal.ToString("####,##0.00")
                End If

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309022" & vbNewLine & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Touch integer editor. Unlike the touch decimal and text editors, it creates its own form and
    ''' disposes it with Using. Display_GUI is called before SetData. goodNegative is passed to
    ''' SetData and is also used after the dialog, so ID 203 gets the same -1 handling as on the
    ''' desktop path.
    ''' </summary>
    Private Function mod_settings_Insert_TOUCH_INTEGER(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Value").Value)
            Using FRM_NUMBER_TOUCH As New frm_Input_NUMBER_Touch
            FRM_NUMBER_TOUCH.Display_GUI()
            Dim goodNegative As Boolean
            If log_ID = 203 Then
                goodNegative = True
            Else
                goodNegative = False
            End If
            FRM_NUMBER_TOUCH.SetData(log_Value, log_Name, goodNegative)
            FRM_NUMBER_TOUCH.ShowDialog()
            If FRM_NUMBER_TOUCH.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim keyboard_Value As Integer = FRM_NUMBER_TOUCH.keyboard_Value
                Dim newVal As Integer = mod_settings_Check_INTEGER(log_ID, keyboard_Value)
                ' Same rule as the desktop integer editor: -1 means empty, except for ID 203.
                If newVal = -1 Then
                    If goodNegative Then
                        inRow.Cells("Settings_Value").Value = newVal
                    Else
                        inRow.Cells("Settings_Value").Value = ""
                    End If
                Else
                    inRow.Cells("Settings_Value").Value = newVal
                End If
                Return True
            Else
                Return False
            End If
            End Using
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309023" & vbNewLine & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Touch text editor using the shared full keyboard form. SetData reloads it with the current
    ''' text, 200 and the setting name before each display. The typed string then goes through
    ''' mod_settings_Check_STRING, just as on the desktop path.
    ''' </summary>
    Private Function mod_settings_Insert_TOUCH_TEXT(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Value").Value)
            memFrm_Touch_Keyboard_FULL.SetData(log_Value, 200, log_Name)
            memFrm_Touch_Keyboard_FULL.ShowDialog()

            If memFrm_Touch_Keyboard_FULL.DialogResult = Windows.Forms.DialogResult.OK Then
                inRow.Cells("Settings_Value").Value = mod_settings_Check_STRING(log_ID, memFrm_Touch_Keyboard_FULL.keyboard_string)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309024" & vbNewLine & ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Folder setting editor. The browser opens with the stored path preset. A confirmed choice is
    ''' stored with a trailing backslash, so the saved value always ends in "\": "C:\Data" becomes
    ''' "C:\Data\", while "C:\" is kept as is. No validator is applied to the path.
    ''' </summary>
    Private Function mod_settings_Insert_FILE_PATH(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Value").Value)
            Dim FD_Folder As New FolderBrowserDialog
            FD_Folder.Description = "Select the Folder"
            FD_Folder.ShowNewFolderButton = True
            FD_Folder.SelectedPath = log_Value
            Dim DialogR As System.Windows.Forms.DialogResult = FD_Folder.ShowDialog()

            If DialogR = Windows.Forms.DialogResult.OK Then
                Dim tmpPath As String = FD_Folder.SelectedPath
                If tmpPath.EndsWith("\") = False Then tmpPath = tmpPath & "\"
                inRow.Cells("Settings_Value").Value = tmpPath
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("24333321" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Font setting editor. The dialog opens without the stored font preselected, and only the
    ''' chosen family name is written back. Size and style picked in the dialog are discarded.
    ''' Cancelling returns False with the cell unchanged.
    ''' </summary>
    Private Function mod_settings_Insert_FONT(ByRef inRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Boolean
        Try
            Dim log_ID As Integer = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_ID").Value)
            Dim log_Name As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Name").Value)
            Dim log_Type As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(inRow.Cells("Settings_Type").Value)
            Dim log_Value As String = mod_convert_data_DB_To_APP_Get_TEXT(inRow.Cells("Settings_Value").Value)
            Dim FD_Font As New FontDialog
            Dim DialogR As System.Windows.Forms.DialogResult = FD_Font.ShowDialog()
            If DialogR = Windows.Forms.DialogResult.OK Then
                inRow.Cells("Settings_Value").Value = FD_Font.Font.Name
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("242121321" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates an integer by setting ID. The result starts as the input. Each of the consecutive
    ''' Select Case blocks covers its own group of IDs, and no ID appears in two blocks, so at most
    ''' one rule fires. Rules either clamp to a range or accept a fixed set with a fallback value.
    ''' An ID with no rule returns the input unchanged, and an exception is logged and returns 0.
    ''' </summary>
    Private Function mod_settings_Check_INTEGER(in_SettingsID As Integer, in_Val As Integer) As Integer
        Try
            Dim rsltInt As Integer = in_Val
            Select Case in_SettingsID
                ' Only 0, 1 or 2 is accepted: 1 is kept, while 7 falls back to 0.
                Case 201
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0

                    End If
                ' Clamps to 5..200: 3 becomes 5, 250 becomes 200, 50 is kept.
                Case 202
                    If in_Val < 5 Then
                        rsltInt = 5
                    ElseIf in_Val > 200 Then
                        rsltInt = 200
                    Else
                        rsltInt = in_Val
                    End If
                ' This is the only rule whose range contains -1, which is why the editors keep -1
                ' for ID 203. For example, -30 becomes -23 and -1 stays -1.
                Case 203
                    If in_Val < -23 Then
                        rsltInt = -23
                    ElseIf in_Val > 23 Then
                        rsltInt = 23
                    Else
                        rsltInt = in_Val
                    End If
                ' The fallback here is 1, not 0, so 0 or 4 becomes 1.
                Case 204
                    If in_Val = 1 Or in_Val = 2 Or in_Val = 3 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 1

                    End If

                ' Accepts only 9 through 14 and falls back to 14, so both 8 and 15 become 14. 206
                ' uses the same rule.
                Case 205
                    If in_Val = 14 Or in_Val = 13 Or in_Val = 12 Or in_Val = 11 Or in_Val = 10 Or in_Val = 9 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 14

                    End If
                Case 206
                    If in_Val = 14 Or in_Val = 13 Or in_Val = 12 Or in_Val = 11 Or in_Val = 10 Or in_Val = 9 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 14

                    End If
                ' Any value but 1, including 2 or -1, becomes 0. 210 behaves the same.
                Case 208
                    If in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0

                    End If
                ' 0 or 1 is kept; anything else becomes 0.
                Case 209
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0

                    End If
                Case 210
                    If in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0

                    End If
                ' 211 and 212 share 201's rule: 0, 1 or 2 is kept, otherwise 0.
                Case 211
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0

                    End If
                Case 212
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0

                    End If
                ' Same effect as an accept-0-or-1 rule: everything except 1 becomes 0. 41202 is
                ' identical.
                Case 41200
                    If in_Val = 0 Then
                        rsltInt = 0
                    ElseIf in_Val = 1 Then
                        rsltInt = 1
                    Else
                        rsltInt = 0
                    End If
                ' Clamps to 10..100000, so 5 becomes 10.
                Case 41201
                    If in_Val < 10 Then
                        rsltInt = 10
                    ElseIf in_Val > 100000 Then
                        rsltInt = 100000
                    Else
                        rsltInt = in_Val
                    End If
                Case 41202
                    If in_Val = 0 Then
                        rsltInt = 0
                    ElseIf in_Val = 1 Then
                        rsltInt = 1
                    Else
                        rsltInt = 0
                    End If

            End Select

            ' Each later block is a separate Select that tests the original in_Val, not the result
            ' of an earlier block. 3200 and 3202 clamp to 80..300, 3201 and 3203 to 15..200, and
            ' 3204 and 3205 to 30..200. For example, 50 under 3200 becomes 80.
            Select Case in_SettingsID
                Case 3200
                    If in_Val < 80 Then
                        rsltInt = 80
                    ElseIf in_Val > 300 Then
                        rsltInt = 300
                    Else
                        rsltInt = in_Val
                    End If
                Case 3201
                    If in_Val < 15 Then
                        rsltInt = 15
                    ElseIf in_Val > 200 Then
                        rsltInt = 200
                    Else
                        rsltInt = in_Val
                    End If
                Case 3202
                    If in_Val < 80 Then
                        rsltInt = 80
                    ElseIf in_Val > 300 Then
                        rsltInt = 300
                    Else
                        rsltInt = in_Val
                    End If
                Case 3203
                    If in_Val < 15 Then
                        rsltInt = 15
                    ElseIf in_Val > 200 Then
                        rsltInt = 200
                    Else
                        rsltInt = in_Val
                    End If
                Case 3204
                    If in_Val < 30 Then
                        rsltInt = 30
                    ElseIf in_Val > 200 Then
                        rsltInt = 200
                    Else
                        rsltInt = in_Val
                    End If
                Case 3205
                    If in_Val < 30 Then
                        rsltInt = 30
                    ElseIf in_Val > 200 Then
                        rsltInt = 200
                    Else
                        rsltInt = in_Val
                    End If
                ' Accepts 1 to 3 and falls back to 0, so 0 is also a possible result and 4 becomes
                ' 0.
                Case 3206
                    If in_Val = 1 Then
                        rsltInt = 1
                    ElseIf in_Val = 2 Then
                        rsltInt = 2
                    ElseIf in_Val = 3 Then
                        rsltInt = 3
                    Else
                        rsltInt = 0
                    End If
                Case 3208
                    If in_Val = 1 Then
                        rsltInt = 1
                    ElseIf in_Val = 2 Then
                        rsltInt = 2
                    Else
                        rsltInt = 0
                    End If
                Case 3209
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
                Case 3210
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Or in_Val = 3 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
            End Select
            Select Case in_SettingsID
                ' 6202 clamps to 1..10 and 6203 to 1..30. 6204 and 6205 turn anything but 1 into
                ' 0.
                Case 6202
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 10 Then
                        rsltInt = 10
                    Else
                        rsltInt = in_Val
                    End If
                Case 6203
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 30 Then
                        rsltInt = 30
                    Else
                        rsltInt = in_Val
                    End If
                Case 6204
                    If in_Val = 1 Then
                        rsltInt = 1
                    Else
                        rsltInt = 0
                    End If
                Case 6205
                    If in_Val = 1 Then
                        rsltInt = 1
                    Else
                        rsltInt = 0
                    End If
            End Select
            Select Case in_SettingsID
                ' -1 is let through unchanged, any other negative is raised to 0, and values over
                ' 99 are capped. The editors store -1 from these IDs as an empty cell, so -1 works
                ' as a way to clear the setting. For example, -5 becomes 0 and 120 becomes 99.
                Case 7200
                    If in_Val = -1 Then
                        rsltInt = -1
                    ElseIf in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 99 Then
                        rsltInt = 99
                    Else
                        rsltInt = in_Val
                    End If
                Case 7201
                    If in_Val = -1 Then
                        rsltInt = -1
                    ElseIf in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 99 Then
                        rsltInt = 99
                    Else
                        rsltInt = in_Val
                    End If
                Case 7202
                    If in_Val = -1 Then
                        rsltInt = -1
                    ElseIf in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 99 Then
                        rsltInt = 99
                    Else
                        rsltInt = in_Val
                    End If
            End Select

            Select Case in_SettingsID
                ' Clamps to 1..1000, so 0 becomes 1.
                Case 8200
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
            End Select


            Select Case in_SettingsID
                Case 9200
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 20 Then
                        rsltInt = 20
                    Else
                        rsltInt = in_Val
                    End If
                Case 9201
                    ' Clamps to 200..3000, so 100 becomes 200 and 5000 becomes 3000.
                    If in_Val < 200 Then
                        rsltInt = 200
                    ElseIf in_Val > 3000 Then
                        rsltInt = 3000
                    Else
                        rsltInt = in_Val
                    End If
            End Select
            Select Case in_SettingsID
                ' 10200 clamps to 1..60, 10201 through 10204 to 1..50, and 10205 to 1..20. In each
                ' case 0 becomes 1.
                Case 10200
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 60 Then
                        rsltInt = 60
                    Else
                        rsltInt = in_Val
                    End If
                Case 10201
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 50 Then
                        rsltInt = 50
                    Else
                        rsltInt = in_Val
                    End If
                Case 10202
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 50 Then
                        rsltInt = 50
                    Else
                        rsltInt = in_Val
                    End If
                Case 10203
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 50 Then
                        rsltInt = 50
                    Else
                        rsltInt = in_Val
                    End If
                Case 10204
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 50 Then
                        rsltInt = 50
                    Else
                        rsltInt = in_Val
                    End If
                Case 10205
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 20 Then
                        rsltInt = 20
                    Else
                        rsltInt = in_Val
                    End If
            End Select

            Select Case in_SettingsID
                ' 14201 and 14202 clamp to 9..20. 14203 through 14206 accept 0 or 1 and fall back
                ' to 1.
                Case 14201
                    If in_Val < 9 Then
                        rsltInt = 9
                    ElseIf in_Val > 20 Then
                        rsltInt = 20
                    Else
                        rsltInt = in_Val
                    End If
                Case 14202
                    If in_Val < 9 Then
                        rsltInt = 9
                    ElseIf in_Val > 20 Then
                        rsltInt = 20
                    Else
                        rsltInt = in_Val
                    End If
                Case 14203
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 1
                    End If
                Case 14204
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 1
                    End If
                Case 14205
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 1
                    End If
                Case 14206
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 1
                    End If
            End Select
            Select Case in_SettingsID
                ' Non-negative clamps: 18200 and 18201 cap at 10000, the rest at 1000, and -3
                ' becomes 0.
                Case 18200
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 10000 Then
                        rsltInt = 10000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18201
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 10000 Then
                        rsltInt = 10000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18202
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18203
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18204
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18205
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18206
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
                Case 18207
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 1000 Then
                        rsltInt = 1000
                    Else
                        rsltInt = in_Val
                    End If
            End Select

            Select Case in_SettingsID
                ' 39200 and 39202 accept 0 to 4 with fallback 0. 39201 is a 0..99 clamp instead.
                Case 39200
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Or in_Val = 3 Or in_Val = 4 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
                Case 39201
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 99 Then
                        rsltInt = 99
                    Else
                        rsltInt = in_Val
                    End If
                Case 39202
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Or in_Val = 3 Or in_Val = 4 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
            End Select
            Select Case in_SettingsID
                ' Keeps 0, 1 or 2; any other value, e.g. 5, becomes 0.
                Case 45200
                    If in_Val = 0 Then
                        rsltInt = 0
                    ElseIf in_Val = 1 Then
                        rsltInt = 1
                    ElseIf in_Val = 2 Then
                        rsltInt = 2
                    Else
                        rsltInt = 0
                    End If
            End Select
            Select Case in_SettingsID
                ' 32201 keeps 0 or 1, 32203 keeps 0 to 4 and 32204 keeps 0 to 2, each falling back
                ' to 0. 32202 clamps to 8..40.
                Case 32201
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If

                Case 32202
                    If in_Val < 8 Then
                        rsltInt = 8
                    ElseIf in_Val > 40 Then
                        rsltInt = 40
                    Else
                        rsltInt = in_Val
                    End If
                Case 32203
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Or in_Val = 3 Or in_Val = 4 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
                Case 32204
                    If in_Val = 0 Or in_Val = 1 Or in_Val = 2 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
            End Select
            Select Case in_SettingsID
                Case 33200
                    If in_Val = 0 Or in_Val = 1 Then
                        rsltInt = in_Val
                    Else
                        rsltInt = 0
                    End If
            End Select
            Select Case in_SettingsID
                ' Clamps to 1..12, so 0 becomes 1 and 13 becomes 12.
                Case 456201
                    If in_Val < 1 Then
                        rsltInt = 1
                    ElseIf in_Val > 12 Then
                        rsltInt = 12
                    Else
                        rsltInt = in_Val
                    End If
                Case 456202
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 99 Then
                        rsltInt = 99
                    Else
                        rsltInt = in_Val
                    End If
                Case 456203
                    If in_Val < 0 Then
                        rsltInt = 0
                    ElseIf in_Val > 99 Then
                        rsltInt = 99
                    Else
                        rsltInt = in_Val
                    End If

            End Select

            ' Reached by every ID; an unmatched ID returns in_Val as given.
            Return rsltInt
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309025" & vbNewLine & ex.ToString)
            ' The integer editors store this 0 as a value, since it is not -1.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Validates a decimal by setting ID, and only ID 400 has a rule. For it, any value below 1,
    ''' including 0 and negatives, becomes -1, which the decimal editors turn into an empty cell.
    ''' Values above 100000 are capped. Every other ID returns the input, and an exception is logged
    ''' and returns 0.
    ''' </summary>
    Private Function mod_settings_Check_DOUBLE(in_SettingsID As Integer, in_Val As Double) As Double
        Try
            Dim rsltInt As Double = in_Val
            Select Case in_SettingsID
                Case 400
                    If in_Val < 1 Then
                        rsltInt = -1
                    ElseIf in_Val > 100000 Then
                        rsltInt = 100000
                    Else
                        rsltInt = in_Val
                    End If
                Case Else
                    rsltInt = in_Val
            End Select

            Return rsltInt
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309026" & vbNewLine & ex.ToString)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Validates text by setting ID, and only ID 8601 has a rule: "n" or "N" becomes "N", and every
    ''' other entry, including an empty string, becomes "P". A Nothing input to 8601 makes ToUpper
    ''' throw. The handler then returns 0, which Visual Basic converts to the string "0".
    ''' </summary>
    Private Function mod_settings_Check_STRING(in_SettingsID As Integer, in_Val As String) As String
        Try
            Dim rsltInt As String = in_Val
            Select Case in_SettingsID
                Case 8601
                    If in_Val.ToUpper = "N" Then
                        rsltInt = "N"
                        Return rsltInt
                    Else
                        rsltInt = "P"
                        Return rsltInt
                    End If
                Case Else
                    rsltInt = in_Val
            End Select

            Return rsltInt
        Catch ex As Exception
            mod_log_ErrorFileWrite("24309026" & vbNewLine & ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads a Yes/No setting from a grid. It scans the rows in order and, for the first row whose
    ''' Settings_ID matches, returns True only when its value equals str_DA. A missing ID, an empty
    ''' cell or str_NE all return False. It has no exception handler, so errors reach the caller.
    ''' </summary>
    Function mod_settings_Get_GridValue_BOOLEAN_By_ID(ByRef inGrid As Infragistics.Win.UltraWinGrid.UltraGrid, in_ID As Integer) As Boolean
        Dim i As Integer
        Dim gID As Integer
        Dim rowCount As Integer = inGrid.Rows.Count


        ' Rows are visited by index; if several rows share the ID, only the first is used.
        For i = 0 To rowCount - 1
            gID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(i).Cells("Settings_ID").Value)
            If gID = in_ID Then
                If mod_convert_data_DB_To_APP_Get_TEXT(inGrid.Rows(i).Cells("Settings_Value").Value) = str_DA Then
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Reads an integer setting by scanning for the first matching Settings_ID and converting its
    ''' value. It returns 0 when no row matches, so a missing setting and a stored 0 look the same.
    ''' </summary>
    Function mod_settings_Get_GridValue_INTEGER_By_ID(ByRef inGrid As Infragistics.Win.UltraWinGrid.UltraGrid, in_ID As Integer) As Integer
        Dim i As Integer
        Dim gID As Integer
        Dim rowCount As Integer = inGrid.Rows.Count
        Dim rsltVal As Integer = 0

        For i = 0 To rowCount - 1
            gID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(i).Cells("Settings_ID").Value)
            If gID = in_ID Then
                rsltVal = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(i).Cells("Settings_Value").Value)
                Exit For
            End If
        Next
        Return rsltVal
    End Function
    ''' <summary>
    ''' Same scan for a decimal setting. The cell may hold formatted text written by the editors,
    ''' such as "1,234.50", and it passes through the conversion helper. Returns 0 when no row
    ''' matches.
    ''' </summary>
    Function mod_settings_Get_GridValue_DOUBLE_By_ID(ByRef inGrid As Infragistics.Win.UltraWinGrid.UltraGrid, in_ID As Integer) As Double
        Dim i As Integer
        Dim gID As Integer
        Dim rowCount As Integer = inGrid.Rows.Count
        Dim rsltVal As Double = 0

        For i = 0 To rowCount - 1
            gID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(i).Cells("Settings_ID").Value)
            If gID = in_ID Then
                rsltVal = mod_convert_data_DB_To_APP_Get_DOUBLE(inGrid.Rows(i).Cells("Settings_Value").Value)
                Exit For
            End If
        Next
        Return rsltVal
    End Function
    ''' <summary>
    ''' Same scan for a text setting. It returns an empty string when no row matches, which looks
    ''' the same as an empty stored value.
    ''' </summary>
    Function mod_settings_Get_GridValue_TEXT_By_ID(ByRef inGrid As Infragistics.Win.UltraWinGrid.UltraGrid, in_ID As Integer) As String
        Dim i As Integer
        Dim gID As Integer
        Dim rowCount As Integer = inGrid.Rows.Count
        Dim rsltVal As String = ""

        For i = 0 To rowCount - 1
            gID = mod_convert_data_DB_To_APP_Get_INTEGER(inGrid.Rows(i).Cells("Settings_ID").Value)
            If gID = in_ID Then
                rsltVal = mod_convert_data_DB_To_APP_Get_TEXT(inGrid.Rows(i).Cells("Settings_Value").Value)
                Exit For
            End If
        Next
        Return rsltVal
    End Function
    ''' <summary>
    ''' Gives the grid text for a Boolean, using the same str_DA and str_NE words that the Yes/No
    ''' editor writes and the Boolean lookup reads back.
    ''' </summary>
    Function mod_settings_Get_Value_ForGrid_BOOLEAN(inVal As Boolean) As String
        If inVal Then
            Return str_DA
        Else
            Return str_NE
        End If
    End Function
    ''' <summary>
    ''' Gives the grid text for a decimal in the editors' two-decimal format. Both 0 and -1 become
    ''' an empty cell, so 2.5 shows as "2.50" but 0 shows as nothing.
    ''' </summary>
    Function mod_settings_Get_Value_ForGrid_DOUBLE(inVal As Double) As String
        If inVal = 0 Or inVal = -1 Then
            Return ""
        Else
            Return inVal.ToString("####,##0.00")
        End If
    End Function
    ''' <summary>
    ''' Gives the grid text for an integer. 0 and -1 become empty, matching the editors' use of -1
    ''' as "no value", while 42 becomes "42".
    ''' </summary>
    Function mod_settings_Get_Value_ForGrid_INTEGER(inVal As Integer) As String
        If inVal = 0 Or inVal = -1 Then
            Return ""
        Else
            Return inVal.ToString
        End If
    End Function
End Module
