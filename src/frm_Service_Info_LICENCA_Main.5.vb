' Lets the user pick the program type, program user type and licence type from small list dialogs,
' then registers a new licence online. Each picker writes the chosen row's Index into a hidden int
' label and its Name into both a text box and a label; two of them then refresh which controls are
' shown. Registration builds a licence object with Get_NewObject, validates it step by step, asks
' for a password, and fills in the source, the hardware ID and the link to the previous licence.
' It then submits the licence through a wait form. On success it updates the shared globals
' varConfig_LICENCE_MAIN and varConfig_LICENCE_WORK, serializes the licence to file, deletes the
' master config file and ends the application.
Imports System.IO

Partial Public Class frm_Service_Info_LICENCA_Main
    Inherits System.Windows.Forms.Form

#Region "questions"

    ''' <summary>
    ''' On OK, the selected row's Index goes to lbl_program_type_int and its Name to both the text
    ''' box and the label, so later code reads the number while the user sees the name. Cancel
    ''' leaves all three unchanged.
    ''' </summary>
    Private Sub StartOption_SELECT_PROGRAM_TYPE()
        Try
            Dim dtData As DataTable = mod_datatables_get_PROGRAM_TYPES()

            Dim _frm As New frm_Pub_LIST_SELECT_SMALL
            _frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.PROGRAM_TYPES
            _frm.SetData(dtData)
            _frm.ShowDialog()

            If _frm.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_program_type_int.Text = mod_convert_data_DB_To_APP_Get_INTEGER(_frm.sel_SortByRow.Cells("Index").Value)
                txt_program_type.Text = mod_convert_data_DB_To_APP_Get_TEXT(_frm.sel_SortByRow.Cells("Name").Value)
                lbl_program_type.Text = mod_convert_data_DB_To_APP_Get_TEXT(_frm.sel_SortByRow.Cells("Name").Value)

                txt_program_type.Select()
                txt_program_type.Focus()

            End If

        Catch ex As Exception
            ' A failure here is only logged to the error file; the user gets no message and the
            ' fields keep their old values.
            mod_log_ErrorFileWrite(56007622 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same picker pattern as the program type, using the program user types table.
    ''' </summary>
    Private Sub StartOption_SELECT_KORISNIK_PROGRAMA()
        Try
            Dim dtData As DataTable = mod_datatables_get_PROGRAM_USER_TYPES()

            Dim _frm As New frm_Pub_LIST_SELECT_SMALL
            _frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.PROGRAM_USER_TYPES
            _frm.SetData(dtData)
            _frm.ShowDialog()

            If _frm.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_korisnik_type_int.Text = mod_convert_data_DB_To_APP_Get_INTEGER(_frm.sel_SortByRow.Cells("Index").Value)
                txt_korisnik_type.Text = mod_convert_data_DB_To_APP_Get_TEXT(_frm.sel_SortByRow.Cells("Name").Value)
                lbl_korisnik_type.Text = mod_convert_data_DB_To_APP_Get_TEXT(_frm.sel_SortByRow.Cells("Name").Value)

                ' Runs after lbl_korisnik_type_int is set, so the object-detail visibility is
                ' worked out from the newly chosen user type.
                Detalji_Objekta_Set_Visible_Based_Of_Program_User()

                txt_korisnik_type.Select()
                txt_korisnik_type.Focus()

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite(56007623 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same picker pattern again, for the licence type.
    ''' </summary>
    Private Sub StartOption_SELECT_TIP_LICENCE()
        Try
            Dim dtData As DataTable = mod_datatables_get_TIP_LICENCE()

            Dim _frm As New frm_Pub_LIST_SELECT_SMALL
            _frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.TIP_LICENCE
            _frm.SetData(dtData)
            _frm.ShowDialog()

            If _frm.DialogResult = Windows.Forms.DialogResult.OK Then
                lbl_licenca_type_int.Text = mod_convert_data_DB_To_APP_Get_INTEGER(_frm.sel_SortByRow.Cells("Index").Value)
                txt_licenca_type.Text = mod_convert_data_DB_To_APP_Get_TEXT(_frm.sel_SortByRow.Cells("Name").Value)
                lbl_licenca_type.Text = mod_convert_data_DB_To_APP_Get_TEXT(_frm.sel_SortByRow.Cells("Name").Value)

                ' Called only after the labels are updated, so the visibility rules see the new
                ' licence type.
                TipLicence_Set_Visible_Based_Of_Params()

                txt_licenca_type.Select()
                txt_licenca_type.Focus()

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite(56007623 & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


    Private Sub StartOption_CANCEL()
        Try
            ' Setting DialogResult on a form shown modally closes it and hands Cancel back to
            ' whoever opened it.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite(56007624 & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order: required fields, user OIB, date range for rental and
    ''' seasonal licences, forbidden characters, then a non-empty password. Each failure shows a
    ''' message and exits, so nothing is submitted until every check passes.
    ''' </summary>
    Private Sub StartOption_ONLINE_REGISTRACIJA()
        Try
            ' check if all got input
            Dim newLicence As cls_settings_licence = Get_NewObject()
            ' check all fields filled
            Dim msg As String = mod_public_Check_Licenca_Contains_All_Fields(newLicence)
            ' An empty string from the field check means all required fields are filled; any other
            ' text is shown to the user as the error.
            If msg <> "" Then
                Dim _frm As New frm_Pub_MESSAGEBOX(msg, Enum_MessageBox.MSG_ERROR)
                _frm.ShowDialog()
                Exit Sub
            End If

            ' check OIB user
            Dim OIB_OK As Boolean
            ' The OIB is trimmed first, so stray spaces around it in the text box don't make the
            ' check fail.
            OIB_OK = mod_public_Check_OIB_OK(txt_oib.Text.Trim)

            If OIB_OK = False Then
                Dim _frm As frm_Pub_MESSAGEBOX
                _frm = New frm_Pub_MESSAGEBOX(frm_lic_msgbox_Wrong_User_OIB, Enum_MessageBox.MSG_ERROR)
                _frm.ShowDialog()
                Exit Sub
            End If

            ' Only NAJAM and SEZONSKI licences have their dates compared. Equal start and end
            ' dates pass, because only a start strictly after the end is rejected.
            If newLicence.var_LIC_TYPE_ENUM = Enum_Lic_Type.NAJAM Or newLicence.var_LIC_TYPE_ENUM = Enum_Lic_Type.SEZONSKI Then
                If newLicence.var_LIC_DATE_START > newLicence.var_LIC_DATE_END Then
                    Dim _frm As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_Lic_DateStartBiggerThanEnd, Enum_MessageBox.MSG_ERROR)
                    _frm.ShowDialog()
                    Exit Sub
                End If
            End If

            ' check illegal characters
            Dim illegalChar As Boolean = mod_public_Check_Licenca_Contains_Special_Characters(newLicence)
            If illegalChar = True Then
                Dim _frm As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_Lic_Forbiden_Chars, Enum_MessageBox.MSG_ERROR)
                _frm.ShowDialog()
                Exit Sub
            End If

            ' get password
            Dim NewPassword As String = ""
            ' The prompt is chosen by the program type of the working licence, not the one being
            ' registered. PC gets a plain text input; any other type gets the touch keyboard. Both
            ' allow 20 characters and mask them with '*'.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Dim _frm As New frm_Input_TEXT(frm_lic_regInfo_Keyboard_PASSWORD, 20, "")
                _frm.txt_value.PasswordChar = "*"
                _frm.ShowDialog()
                If _frm.DialogResult = Windows.Forms.DialogResult.OK Then
                    NewPassword = _frm.newValue
                Else
                    ' Cancelling the password dialog abandons the registration without any
                    ' message.
                    Exit Sub
                End If
            Else
                Dim _frm As New frm_Input_TEXT_Touch
                _frm.Display_GUI()
                _frm.text_keyboard.Multiline = False
                _frm.text_keyboard.PasswordChar = "*"
                _frm.SetData("", 20, frm_lic_regInfo_Keyboard_PASSWORD)
                _frm.ShowDialog()
                If _frm.DialogResult = DialogResult.OK Then
                    NewPassword = _frm.keyboard_string
                Else
                    Exit Sub
                End If
            End If

            ' OK with blank input also abandons the registration, with a timed error message.
            If NewPassword = "" Then
                Dim _frms As New frm_Pub_MESSAGEBOX_TIMER(frm_lic_regInfo_Keyboard_PASSWORD_EMPTY, Enum_MessageBox.MSG_ERROR)
                _frms.ShowDialog()
                Exit Sub
            End If

            newLicence.var_LIC_SOURCE = str_USER

            newLicence.var_Distributer_Password = NewPassword

            ' generate hardware ID
            newLicence.var_MAIN_HW_ID_CALCULATED = mod_lic_Get_HW_ID_Calculated(HW_ID_Short, newLicence)

            ' find previous licence
            If CurObj.var_LIC_TYPE_ENUM <> Enum_Lic_Type.NOT_SET Then
                ' If the current licence has a type set, the new licence records it as its
                ' predecessor; -1 means there is no previous licence.
                newLicence.var_LIC_ID_PREVIOUS = CurObj.v_ID
            Else
                newLicence.var_LIC_ID_PREVIOUS = -1
            End If

            ' find next licence
            newLicence.var_LIC_ID_NEXT = -1

            ' begin registration
            Me.Refresh()
            ' Refresh and DoEvents let the form repaint before the modal wait form opens on top of
            ' it.
            Application.DoEvents()

            ' The wait form runs the registration action with newLicence as its argument. OK means
            ' ResObj holds a registration result; Abort means the background work failed and
            ' m_bw_ErrMess holds the text. Any other dialog result shows nothing.
            Dim _frm_Reg_Licence As New frm_Pub_WAIT_BW_MAIN
            _frm_Reg_Licence.enum_IndexDBAction = Enum_DB_Wait.REGISTRACIJA
            _frm_Reg_Licence.ArgumentObj_1 = newLicence
            _frm_Reg_Licence.ShowDialog()

            Me.Refresh()
            Application.DoEvents()

            If _frm_Reg_Licence.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim ResObj As cls_master_REGISTRATION_RESULT = DirectCast(_frm_Reg_Licence.ResObj, cls_master_REGISTRATION_RESULT)


                ' The result code is compared as a number. 1 is success; 2, 3, 4 and 5 each show
                ' their own error message. Any other value falls through without a message.
                Select Case ResObj.RegError_Enum

                    Case Is = 1 ' ok

                        ' sync time
                        mod_clock_Save_Current_TIME()

                        ' set ID
                        newLicence.v_ID = ResObj.res_Licence_ID

                        ' save distributerer data
                        newLicence.var_Distributer_ID = ResObj.res_Administrator_ID
                        ' The distributor fields are filled from the server's result and replace
                        ' whatever the licence object held before.
                        newLicence.var_Distributer_Osoba = ResObj.res_Administrator_Name
                        newLicence.var_Distributer_Tvrtka = ResObj.res_Administrator_Tvrtka
                        newLicence.var_Distributer_OIB = ResObj.res_Administrator_OIB

                        ' set activation code
                        newLicence.var_MAIN_ACTIVATION_CODE = ResObj.ActivationCode

                        ' set status
                        newLicence.var_PROGRAM_STATUS_ENUM = Enum_Lic_Status.AKTIVNO
                        newLicence.var_PROGRAM_STATUS_TEXT = str_AKTIVNO

                        ' save as current
                        varConfig_LICENCE_MAIN = newLicence

                        ' check if licence is ok
                        Dim licOK As Boolean = mod_lic_Is_licence_OK(varConfig_LICENCE_MAIN)

                        ' The licence is written to the licence file only if it passes
                        ' mod_lic_Is_licence_OK. Otherwise varConfig_LICENCE_MAIN still holds the
                        ' new licence in memory, but nothing is saved.
                        If licOK = True Then

                            ' save licence to file
                            modFile_SaveObject_Serialized(varConfig_LICENCE_MAIN, app_directory & "\" & str_CONFIG_FILE_NAME_Licence)

                            ' delete file if exist
                            If modFile_FileExist(app_directory & "\" & str_CONFIG_FILE_NAME_Master) = True Then
                                ' The master config file is removed once the licence file has been
                                ' written.
                                modFile_DeleteFile(app_directory & "\" & str_CONFIG_FILE_NAME_Master)
                            End If

                            ' set work licence
                            If varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO Then
                                ' For the KNJIGOVODSTVO user type, only these four fields of the
                                ' working licence are updated and its other settings are kept.
                                ' Every other user type replaces the working licence with a clone
                                ' of the main one.
                                varConfig_LICENCE_WORK.var_MAIN_ACTIVATION_CODE = varConfig_LICENCE_MAIN.var_MAIN_ACTIVATION_CODE
                                varConfig_LICENCE_WORK.var_MAIN_REGISTRATION_DATE = varConfig_LICENCE_MAIN.var_MAIN_REGISTRATION_DATE
                                varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = varConfig_LICENCE_MAIN.var_PROGRAM_TYPE_ENUM
                                varConfig_LICENCE_WORK.var_Distributer_OIB = varConfig_LICENCE_MAIN.var_Distributer_OIB
                            Else
                                varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
                            End If


                            Me.Refresh()
                            Application.DoEvents()

                            ' delete file
                            modFile_DeleteFile(app_directory & "\" & str_CONFIG_FILE_NAME_Master)

                            Dim _frm As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_LICENCE_OK, Enum_MessageBox.MSG_INFO)
                            _frm.ShowDialog()

                            ' After the success message, the End statement below terminates the
                            ' whole application, so no later code in this method or its caller
                            ' runs.
                            Me.Refresh()
                            Application.DoEvents()

                            End

                        Else

                            ' A licence that fails the check only shows an error; the form stays
                            ' open and the user can try again.
                            Dim _frm As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_LICENCE_NOT_OK, Enum_MessageBox.MSG_ERROR)
                            _frm.ShowDialog()
                            Exit Sub

                        End If


                    Case Is = 4

                        Dim _frms As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_LicError_CLIENT_ERROR, Enum_MessageBox.MSG_ERROR)
                        _frms.ShowDialog()

                    Case Is = 3

                        Dim _frms As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_LicError_SERVER_ERROR, Enum_MessageBox.MSG_ERROR)
                        _frms.ShowDialog()

                    Case Is = 2

                        Dim _frms As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_LicError_WRONG_USER, Enum_MessageBox.MSG_ERROR)
                        _frms.ShowDialog()

                    Case Is = 5

                        Dim _frms As New frm_Pub_MESSAGEBOX(frm_lic_msgbox_LicError_WRONG_VERSION, Enum_MessageBox.MSG_ERROR)
                        _frms.ShowDialog()

                End Select

            ElseIf _frm_Reg_Licence.DialogResult = Windows.Forms.DialogResult.Abort Then

                ' Shows the error text that the wait form's background work reported.
                Dim _frm As New frm_Pub_MESSAGEBOX(_frm_Reg_Licence.m_bw_ErrMess, Enum_MessageBox.MSG_ERROR)
                _frm.ShowDialog()

            End If

        Catch ex As Exception
            ' Unlike the pickers, which only log, registration both logs the exception with its
            ' code and shows its message to the user.
            mod_log_ErrorFileWrite(56007625 & vbNewLine & ex.ToString)
            Dim _frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            _frm.ShowDialog()
        End Try
    End Sub


End Class
