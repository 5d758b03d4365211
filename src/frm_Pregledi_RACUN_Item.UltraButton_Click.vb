' Handles the events of a grid dialog. The four navigation buttons all pass their own name to a
' shared grid navigation routine. Resizing the button panel stacks those buttons as an evenly
' spaced column. Activating a row also selects it, Cancel sets the dialog result, and the print
' button starts the print option. Each handler writes any exception to the error log with its own
' numeric code rather than letting it propagate.
Partial Public Class frm_Pregledi_RACUN_Item
    Inherits System.Windows.Forms.Form

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) _
         Handles UltraButton_up.Click, UltraButton_down.Click, _
             UltraButton_page_down.Click, UltraButton_page_up.Click
        Try
            Dim ubtn_tmp As Infragistics.Win.Misc.UltraButton
            ubtn_tmp = sender
            ' The navigation routine receives only the button's Name, so the handled buttons are
            ' told apart by name alone.
            Call mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, ubtn_tmp.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("565833" & vbCrLf & ex.ToString())
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As System.Object, e As System.EventArgs) _
        Handles Panel_Buttons_UpDown.Resize
        Try
            Dim br_botuna As Integer
            Dim visina_panela As Integer
            Dim visina_botuna As Integer
            br_botuna = 4
            visina_panela = Me.Panel_Buttons_UpDown.Height
            ' The three gaps are taken from the height before dividing, and the quotient is
            ' rounded to an Integer. For example, a height of 101 with a spacing of 4 gives (101 -
            ' 12) / 4 = 22.25, stored as 22.
            visina_botuna = (visina_panela - (br_botuna - 1) * var_RazmakIzmedjuBotuna) / br_botuna

            Me.UltraButton_page_up.Height = visina_botuna
            Me.UltraButton_up.Height = visina_botuna
            Me.UltraButton_down.Height = visina_botuna
            Me.UltraButton_page_down.Height = visina_botuna

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, visina_botuna + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * visina_botuna + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * visina_botuna + 3 * var_RazmakIzmedjuBotuna)

            ' Each top is a multiple of the rounded height, so the bottom button is stretched to
            ' the panel's edge to take the remainder. In the example its top is 78, so its height
            ' becomes 101 - 78 = 23.
            Me.UltraButton_page_down.Height = visina_panela - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("200643008" & vbCrLf & ex.ToString())
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Any row activation, including one made by the navigation buttons, also marks that
            ' row as selected.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("840015" & vbCrLf & ex.ToString())
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("840014" & vbCrLf & ex.ToString())
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            StartOption_TISAK()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("840013" & vbCrLf & ex.ToString())
        End Try
    End Sub

End Class
