' Lets the user edit a licence's program version and skladiste flag, using two labels as the
' working state. Set_LICENCE_Values fills the labels from a cls_settings_licence, and the choice
' buttons overwrite them. OK converts the label texts into v_PROGRAM_TYPE and v_USE_SKLADISTE
' before closing, so a caller should read those fields only after an OK result. Cancel closes
' without touching them.
Imports Infragistics.Win.Misc

Public Class frm_Service_Info_LICENCA_Edit

    ' VARIJABLE U KOJU ZAPISUJEMO OTIPKANE VARIJABLE
    Public v_PROGRAM_TYPE As Integer
    Public v_USE_SKLADISTE As Boolean

#Region "BUTTONS CLICKS"
    ''' <summary>
    ''' One handler serves all six buttons and dispatches on the control Name, so renaming a button
    ''' in the designer silently disables its branch.
    ''' </summary>
    Private Sub Buttons_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click,
                                                                             UltraButton_Cancel.Click,
                                                                             btn_version_PC.Click,
                                                                             btn_version_TOUCH.Click,
                                                                             btn_skladiste_DA.Click,
                                                                             btn_skladiste_NE.Click
        Try

            Dim b_button As UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case b_button.Name
                Case "btn_version_PC"
                    lbl_version.Text = "PC"

                Case "btn_version_TOUCH"
                    lbl_version.Text = "Touch"

                Case "btn_skladiste_DA"
                    lbl_skladiste.Text = str_DA

                Case "btn_skladiste_NE"
                    lbl_skladiste.Text = str_NE

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                ' Fields are filled before DialogResult is set, because setting it closes the
                ' modal dialog and the caller may read them at once.
                Case "UltraButton_OK"
                    UpdateEnteredValues()
                    Me.DialogResult = Windows.Forms.DialogResult.OK

            End Select


        Catch ex As Exception
            ' If an exception escapes here, DialogResult stays unset and the form remains open.
            mod_log_ErrorFileWrite("32090015" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "SET VALUES FOR EDITING"
    Public Sub Set_LICENCE_Values(inObj As cls_settings_licence)
        Try

            ' postavi vrijednosti na work screenu
            If inObj.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                lbl_version.Text = "PC"
            Else
                lbl_version.Text = "Touch"
            End If

            If inObj.var_PROGRAM_USE_SKLADISTE Then
                lbl_skladiste.Text = str_DA
            Else
                lbl_skladiste.Text = str_NE
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("32090016" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "UPDATE VARIABLES TO ENTERED VALUES"
    Public Sub UpdateEnteredValues()
        Try

            ' provjerimo verziju programa
            If lbl_version.Text = "PC" Then
                v_PROGRAM_TYPE = 1
            Else
                v_PROGRAM_TYPE = 2
            End If

            ' provjerimo korištenje skladišta
            If lbl_skladiste.Text = str_DA Then
                v_USE_SKLADISTE = True
            Else
                v_USE_SKLADISTE = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("32090017" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
