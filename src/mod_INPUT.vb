' Shows modal input dialogs and returns what the user entered, choosing a touch or PC form from
' the program type held in varConfig_LICENCE_WORK. Each function starts from a cancel sentinel,
' the text str_SYS_KEYBOARD_CANCELED or the number var_Enum_KEYBOARD_NR_CANCELED, and replaces it
' only when the dialog closes with OK, so callers detect a cancel by comparing against those
' values. Exceptions are swallowed and the current value is returned, usually the sentinel. The
' numeric functions clamp negatives to zero after the dialog when negatives are not allowed.
Imports BluePOSM.mod_GLOBALS
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_CONFIGURATION
Imports BluePOSM.mod_CONSTANTS

Module mod_INPUT

    ''' <summary>
    ''' Returned text equal to this value cannot be told apart from a cancel by the caller.
    ''' </summary>
    Public str_SYS_KEYBOARD_CANCELED As String = "#CANCELED#"
    ''' <summary>
    ''' A real numeric entry of 105577 looks exactly like a cancel to callers comparing against this
    ''' value.
    ''' </summary>
    Public var_Enum_KEYBOARD_NR_CANCELED As Double = 105577D

    ''' <summary>
    ''' InText_Length is passed as a String to both forms. Argument order differs: the touch form's
    ''' SetData takes text, length, description, while the PC constructor takes description, length,
    ''' text. A program type other than TOUCH or PC shows no dialog and returns the sentinel.
    ''' </summary>
    Public Function mod_Input_INSERT_TEXT(In_Text As String, InText_Length As String, In_Description As String) As String
        Dim RET_Input As String
        RET_Input = str_SYS_KEYBOARD_CANCELED
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim var_Frm As New frm_Input_TEXT_Touch
                var_Frm.SetData(In_Text, InText_Length, In_Description)
                var_Frm.ShowDialog()
                If var_Frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = var_Frm.keyboard_string
                End If
            ElseIf varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim var_Frm As New frm_Input_TEXT(In_Description, InText_Length, In_Text)
                var_Frm.ShowDialog()
                If var_Frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = var_Frm.newValue
                End If
            End If
            Return RET_Input

        Catch ex As Exception
            Return RET_Input
        End Try
    End Function

    ''' <summary>
    ''' The PC dialog is not given AllowNegative, so a negative typed there is corrected afterwards
    ''' by the clamp below, while the touch form receives the flag directly.
    ''' </summary>
    Public Function mod_Input_INSERT_DOUBLE(In_Value As Double, In_Description As String,
                                            AllowNegative As Boolean) As Double
        Dim RET_Input As Double
        RET_Input = var_Enum_KEYBOARD_NR_CANCELED

        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim VAR_NUMBER_Dlg As New frm_Input_NUMBER(In_Description, In_Value, Enum_InsertNumber.NR_DOUBLE)
                VAR_NUMBER_Dlg.ShowDialog()
                If VAR_NUMBER_Dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = VAR_NUMBER_Dlg.newValue
                End If
            ElseIf varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim var_Frm As New frm_Input_NUMBER_Touch
                var_Frm.SetData(In_Value, In_Description, AllowNegative)
                var_Frm.ShowDialog()
                If var_Frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = var_Frm.keyboard_Value
                End If
            End If

            ' Runs after either dialog. Example: AllowNegative False and -3.5 entered gives 0; a
            ' cancel leaves 105577, which is positive and passes through unchanged, so cancel
            ' detection still works.
            If (AllowNegative = False) Then
                If (RET_Input < 0D) Then
                    RET_Input = 0D
                End If
            End If

            Return RET_Input

        Catch ex As Exception
            Return RET_Input
        End Try
    End Function

    ''' <summary>
    ''' Returns a Double despite the name. Only the PC path passes NR_INTEGER; the touch path passes
    ''' no integer mode to its form.
    ''' </summary>
    Public Function mod_Input_INSERT_INTEGER(In_Value As Double, In_Description As String,
                                             AllowNegative As Boolean) As Double
        Dim RET_Input As Double
        RET_Input = var_Enum_KEYBOARD_NR_CANCELED

        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim VAR_NUMBER_Dlg As New frm_Input_NUMBER(In_Description, In_Value, Enum_InsertNumber.NR_INTEGER)
                VAR_NUMBER_Dlg.ShowDialog()
                If VAR_NUMBER_Dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = VAR_NUMBER_Dlg.newValue
                End If
            ElseIf varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim var_Frm As New frm_Input_NUMBER_Touch
                var_Frm.SetData(In_Value, In_Description, AllowNegative)
                var_Frm.ShowDialog()
                If var_Frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = var_Frm.keyboard_Value
                End If
            End If
            If (AllowNegative = False) Then
                If (RET_Input < 0D) Then
                    RET_Input = 0D
                End If
            End If

            Return RET_Input

        Catch ex As Exception
            Return RET_Input
        End Try
    End Function

    ''' <summary>
    ''' Same flow as mod_Input_INSERT_INTEGER, except that the entry box on each form is masked with
    ''' '*' before the dialog is shown.
    ''' </summary>
    Public Function mod_Input_INSERT_INTEGER_WITH_PASSWORD_CHARS(In_Value As Double, In_Description As String,
                                             AllowNegative As Boolean) As Double
        Dim RET_Input As Double
        RET_Input = var_Enum_KEYBOARD_NR_CANCELED

        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim VAR_NUMBER_Dlg As New frm_Input_NUMBER(In_Description, In_Value, Enum_InsertNumber.NR_INTEGER)
                VAR_NUMBER_Dlg.txt_value.PasswordChar = "*"c
                VAR_NUMBER_Dlg.ShowDialog()
                If VAR_NUMBER_Dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = VAR_NUMBER_Dlg.newValue
                End If
            ElseIf varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Dim var_Frm As New frm_Input_NUMBER_Touch
                var_Frm.text_keyboard.PasswordChar = "*"c
                var_Frm.SetData(In_Value, In_Description, AllowNegative)
                var_Frm.ShowDialog()
                If var_Frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    RET_Input = var_Frm.keyboard_Value
                End If
            End If

            If (AllowNegative = False) Then
                If (RET_Input < 0D) Then
                    RET_Input = 0D
                End If
            End If

            Return RET_Input

        Catch ex As Exception
            Return RET_Input
        End Try
    End Function

    ''' <summary>
    ''' Returns str_D only for a Yes result and str_N for every other result, including closing the
    ''' dialog, so the cancel sentinel comes back only if creating or showing the dialog throws. The
    ''' same form is used for both program types.
    ''' </summary>
    Public Function mod_Input_INSERT_BOOLEAN(In_Description As String) As String
        Dim RET_Input As String
        RET_Input = str_SYS_KEYBOARD_CANCELED

        Try
            Dim VAR_Bool_Dlg As New frm_Input_DA_NE(In_Description, True)
            VAR_Bool_Dlg.ShowDialog()
            Select Case VAR_Bool_Dlg.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    RET_Input = str_D
                Case Else
                    RET_Input = str_N
            End Select

            Return RET_Input

        Catch ex As Exception
            Return RET_Input
        End Try
    End Function
End Module
