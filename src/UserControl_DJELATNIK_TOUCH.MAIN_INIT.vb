' Prepares the control at startup: it clears the three non-fiscal info labels, sets the static
' strings, builds the GUI and applies user settings, then runs the panel resize handlers, logging
' any exception.
Partial Public Class UserControl_DJELATNIK_TOUCH
    Inherits System.Windows.Forms.UserControl


    'INIT
    Public Sub MAIN_INIT_____A_L_L()
        Try
            'LOAD
            '================================================================================================
            lbl_nefiskal_racuni_info.Text = ""
            lbl_nefiskal_napojnice_info.Text = ""
            lbl_nefiskal_eracuni_info.Text = ""


            SetAllStaticStrings()


            Display_GUI()
            INIT_BaseOnUserSettings()

            'INIT CSS
            '================================================================================================

            panel_main_1_Resize(Nothing, Nothing)
            panel_main_2_Resize(Nothing, Nothing)
            ' The resize handlers are called directly with Nothing arguments so that layout runs
            ' once here, without waiting for a real resize event.
            panel_MAIN_TOUCH_ARTIKLI_Resize(Nothing, Nothing)
            Panel_Main_Resize(Nothing, Nothing)

        Catch ex As Exception
            ' The exception is logged with a fixed code and not rethrown, so any steps after the
            ' failing one are skipped and the caller is not told.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("2501119770000" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
