''' <summary>
''' Shows a discount report for a date range and sends it to one of several outputs. The caller
''' builds the form, which styles its controls and loads their texts, then calls SetData with a
''' cls_izvj_Rest_POPUSTI_IZVJESTAJ. SetData stores that object in var_CurrentObj, binds its table
''' to the grid and fills twelve total labels: four amounts for each of the without-discount,
''' with-discount and difference groups. Printing starts from F7 or the print button.
''' StartOption_TISAK asks the user to pick an output and passes var_CurrentObj to the matching
''' routine, so SetData must run before any output is chosen. Each handler catches its own
''' exceptions and writes them to the error log with a distinct code, so a failure stops only the
''' rest of that handler.
''' </summary>
Public Class frm_Izvj_Rest_POPUSTI_IZVJESTAJ

    ''' <summary>
    ''' Set only by SetData and read by every output routine; it stays Nothing until SetData runs.
    ''' </summary>
    Public var_CurrentObj As cls_izvj_Rest_POPUSTI_IZVJESTAJ

    ''' <summary>
    ''' The constructor takes no report data; the caller must still call SetData.
    ''' </summary>
    Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            Me.InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Me.Display_GUI()
            ' Display_GUI runs first and applies styling and visibility, then this call sets the
            ' label and button texts. If either call fails, the failure is logged and the form
            ' still opens with whatever was already set.
            Me.SetAllStaticStrings()
        Catch ex As Exception
            ' An exception from the designer setup, styling or text loading ends up here, so a
            ' partly set up form can still be shown.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034000" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' KEY DOWN ENABLER
    '############################################################################################
    Private Sub frm_Izvj_Rest_POPUSTI_IZVJESTAJ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Form-level shortcuts duplicate the touch buttons, which Display_GUI hides on PC
        ' installs, so the keys are the main controls there.
        Try
            ' F7 opens the same output choice as the print button.
            If e.KeyCode = Windows.Forms.Keys.F7 Then
                Me.StartOption_TISAK()
            ElseIf e.KeyCode = Windows.Forms.Keys.F10 Then
                ' F10 and F11 open shared calculator and calendar dialogs modally over this form.
                memFrm_Calculator.ShowDialog()
            ElseIf e.KeyCode = Windows.Forms.Keys.F11 Then
                memFrm_Calendar.ShowDialog()
            ElseIf e.KeyCode = Windows.Forms.Keys.Escape Then
                ' Setting DialogResult on a modally shown form closes it, so Escape works like the
                ' Cancel button.
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            ' A failure inside a shortcut's dialog is logged here and does not close this form.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034001" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' SET ALL GUI
    '############################################################################################
    Public Sub SetAllStaticStrings()
        Try
            ' The window caption and the main headline label show the same string.
            Me.Text = frmReport_IzvPopusta_Headline
            Me.lbl_main.Text = frmReport_IzvPopusta_Headline
            Me.lbl_description.Text = frmReport_IzvPopusta_Description
            Me.lab_F_options.Text = frmReport_IzvPopusta_F_Options


            ' The first four static labels name the amount columns: return fee, base, VAT and
            ' total. They line up with the four totals in each group that SetData fills.
            Me.lbl_stat_01.Text = str_PT_POVRATNA_NAKNADA
            Me.lbl_stat_02.Text = str_PT_OSNOVICA
            Me.lbl_stat_03.Text = str_PT_PDV
            Me.lbl_stat_04.Text = str_PT_UKUPNO

            ' These three label the rows of totals: without discount, with discount and the
            ' difference.
            Me.lbl_stat_05.Text = str_PT_BEZ_POPUSTA
            Me.lbl_stat_06.Text = str_PT_SA_POPUSTOM
            Me.lbl_stat_07.Text = str_PT_RAZLIKA


            ' Only the print button gets its text here; the Cancel and navigation buttons keep
            ' their designer text.
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034002" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' Data SET
    '############################################################################################
    Public Sub SetData(in_Obj As cls_izvj_Rest_POPUSTI_IZVJESTAJ)
        ' This runs once per report. Calling it again replaces the object, the grid source and all
        ' labels.
        Try
            'set a current object
            Me.var_CurrentObj = in_Obj

            '***************************************************
            'prepare title
            Dim tmpPeriod As String = ""
            ' The period reads "from <start> to <end>", with each date as day.month.year, the day
            ' and month padded to two digits.
            tmpPeriod = str_PERIOD_OD & " " & in_Obj.Query_Date_Start.ToString("dd.MM.yyyy") & " " & str_DO & " " & in_Obj.Query_Date_End.ToString("dd.MM.yyyy")
            ' lbl_period is styled as a count label in Display_GUI, although it holds the period
            ' text.
            Me.lbl_period.Text = tmpPeriod

            '###################################################
            'SET A GRID
            Me.UltraGrid_Main.DataSource = Me.var_CurrentObj.DTable_Rekap_Poreza_FULL
            ' The caption is built right after binding, so it shows the row count of the new
            ' table, or zero for an empty table.
            Me.UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & Me.UltraGrid_Main.Rows.Count

            '###################################################
            'SET ALL LABELS
            Me.lbl_Total_BEZ_POPUSTA_PovNak.Text = in_Obj.Total_BEZ_POPUSTA_PovNak.ToString("####,##0.00")
            ' The format "####,##0.00" groups thousands and always shows two decimals: 1234.5
            ' becomes 1,234.50 and 0 becomes 0.00, using the current culture's separators. The
            ' labels are filled in the order return fee, base, total, VAT.
            Me.lbl_Total_BEZ_POPUSTA_Osnovica.Text = in_Obj.Total_BEZ_POPUSTA_Osnovica.ToString("####,##0.00")
            Me.lbl_Total_BEZ_POPUSTA_Ukupno.Text = in_Obj.Total_BEZ_POPUSTA_Ukupno.ToString("####,##0.00")
            Me.lbl_Total_BEZ_POPUSTA_PDV.Text = in_Obj.Total_BEZ_POPUSTA_PDV.ToString("####,##0.00")


            ' The with-discount totals use the same format and come from the matching properties
            ' of the same object.
            Me.lbl_Total_SA_POPUSTOM_PovNak.Text = in_Obj.Total_SA_POPUSTOM_PovNak.ToString("####,##0.00")
            Me.lbl_Total_SA_POPUSTOM_Osnovica.Text = in_Obj.Total_SA_POPUSTOM_Osnovica.ToString("####,##0.00")
            Me.lbl_Total_SA_POPUSTOM_Ukupno.Text = in_Obj.Total_SA_POPUSTOM_Ukupno.ToString("####,##0.00")
            Me.lbl_Total_SA_POPUSTOM_PDV.Text = in_Obj.Total_SA_POPUSTOM_PDV.ToString("####,##0.00")

            ' The difference row is copied from the object as it is. No subtraction happens on
            ' this form, so these labels match whatever the report class calculated.
            Me.lbl_Total_RAZLIKA_PovNak.Text = in_Obj.Total_RAZLIKA_PovNak.ToString("####,##0.00")
            Me.lbl_Total_RAZLIKA_Osnovica.Text = in_Obj.Total_RAZLIKA_Osnovica.ToString("####,##0.00")
            Me.lbl_Total_RAZLIKA_Ukupno.Text = in_Obj.Total_RAZLIKA_Ukupno.ToString("####,##0.00")
            Me.lbl_Total_RAZLIKA_PDV.Text = in_Obj.Total_RAZLIKA_PDV.ToString("####,##0.00")
        Catch ex As Exception
            ' If the object is Nothing, the first access to in_Obj throws and lands here. Labels
            ' after the failing line keep their previous text.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034003" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' DISPLAY GUI
    '############################################################################################
    Private Sub Display_GUI()
        ' Each label group gets a different shared style: the without-discount totals use the
        ' headline style, the with-discount totals the count style and the differences the main
        ' style.
        Try
            'set form background
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            'set form label - HEADLINE
            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            'set form label - COUNT
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_period)
            'set form label - DESCRIPTION
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)

            'set STATIC strings
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_01)
            ' All seven static caption labels share one style.
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_02)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_03)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_04)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_05)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_06)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_07)

            'set a SUMA ZAGLAVLJE
            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Total_BEZ_POPUSTA_PovNak)
            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Total_BEZ_POPUSTA_Osnovica)
            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Total_BEZ_POPUSTA_PDV)
            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Total_BEZ_POPUSTA_Ukupno)

            'set a SUMA brojke
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_Total_SA_POPUSTOM_PovNak)
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_Total_SA_POPUSTOM_Osnovica)
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_Total_SA_POPUSTOM_PDV)
            Call SET_GUI_FORMS_LABEL_COUNT(Me.lbl_Total_SA_POPUSTOM_Ukupno)

            'set a RAZLIKE
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Total_RAZLIKA_PovNak)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Total_RAZLIKA_Osnovica)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Total_RAZLIKA_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Total_RAZLIKA_Ukupno)

            'set form label - F_OPTIONS
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            'set form ultraGrid
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            'set a UltraButtons
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            ' Cancel and the four navigation buttons are styled even when they are hidden below,
            ' so they look right when shown.
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            'set a UltraButtons PAGE_UP/DOWN
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' A PC install uses keyboard shortcuts. The grid fills the form, all touch buttons and
            ' their panels are hidden, and the F-key hint label is shown instead.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.lab_F_options.Visible = True
            Else
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True
                Me.lab_F_options.Visible = False
            End If
        Catch ex As Exception
            ' A failure here leaves the remaining controls with their designer appearance.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034004" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' UltraGrid_Main : FORMATTING
    '############################################################################################
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        ' Selecting the row on activation keeps the highlighted row in step with the active row,
        ' whether the user taps it or moves there with the navigation buttons.
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034005" & vbNewLine & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' The grid raises this event when its data source is bound, which happens in SetData.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        ' The shared helper runs first to hide every column and block editing. Only the thirteen
        ' columns named below are then set up for display, so a new table column stays hidden
        ' until it gets its own call here.
        Try
            '###################################
            'call a main formatting
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            ' Two header lines are needed because most headers below join two strings with
            ' vbNewLine, such as the amount name over the discount group.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2
            ' The band header is hidden and only the column headers are shown.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Header text uses 8 pt regular weight so the two-line headers fit the narrow columns.
            Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 8
            Me.UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False

            ' The VAT group name is the only text column and is left-aligned without a format
            ' string. Each call also passes a display name, width, two alignments and a number,
            ' and the numbers run 1 to 13 down the list.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)

            ' Columns 2 to 5 hold the without-discount return fee, base, VAT and total, all with
            ' format N2 and right alignment.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "BezPopusta_TOT_POV_NAK", str_GridHeader_POV_NAK + vbNewLine + str_GridHeader_BEZ_POP, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "BezPopusta_TOT_OSNOVICA", str_GridHeader_OSNOVICA + vbNewLine + str_GridHeader_BEZ_POP, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "BezPopusta_TOT_PDV", str_GridHeader_PDV + vbNewLine + str_GridHeader_BEZ_POP, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "BezPopusta_TOTAL", str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_BEZ_POP, "N2", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)

            ' Columns 6 to 9 hold the same four amounts with the discount applied.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "SaPopustom_TOT_POV_NAK", str_GridHeader_POV_NAK + vbNewLine + str_GridHeader_POPUST, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "SaPopustom_TOT_OSNOVICA", str_GridHeader_OSNOVICA + vbNewLine + str_GridHeader_POPUST, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "SaPopustom_TOT_PDV", str_GridHeader_PDV + vbNewLine + str_GridHeader_POPUST, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "SaPopustom_TOTAL", str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_POPUST, "N2", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)

            ' Columns 10 to 13 hold the differences and are a little narrower than the matching
            ' amount columns.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Razlika_TOT_POV_NAK", str_GridHeader_POV_NAK + vbNewLine + str_GridHeader_RAZLIKA, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Razlika_TOT_OSNOVICA", str_GridHeader_OSNOVICA + vbNewLine + str_GridHeader_RAZLIKA, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Razlika_TOT_PDV", str_GridHeader_PDV + vbNewLine + str_GridHeader_RAZLIKA, "N2", 65, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "Razlika_TOTAL", str_GridHeader_UKUPNO + vbNewLine + str_GridHeader_RAZLIKA, "N2", 86, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)
        Catch ex As Exception
            ' If setup fails partway, the columns already handled stay configured and the rest
            ' keep the state the first helper gave them.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034006" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' UltraGrid_Main : NAVIGATION
    '############################################################################################
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        ' One handler serves all four navigation buttons and tells them apart by the name of the
        ' button that raised the click.
        Try
            Dim ultraBtn As Infragistics.Win.Misc.UltraButton
            ultraBtn = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' The helper gets the control's Name string, so renaming one of these buttons in the
            ' designer changes what the helper receives.
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, ultraBtn.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034007" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' PRINT AND EXIT
    '############################################################################################
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            ' The print button and the F7 key use the same routine.
            Call StartOption_TISAK()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034008" & vbNewLine & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Closing through DialogResult returns Cancel to the caller whether the user pressed this
    ''' button or Escape.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034009" & vbNewLine & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Four buttons share the panel's height, with var_RazmakIzmedjuBotuna as the gap between
    ''' neighbours. With a height of 400 and a gap of 5, each button gets CInt((400 - 15) / 4) =
    ''' CInt(96.25) = 96.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim numBtn As Integer = 4
            Dim totalHeight As Integer = Me.Panel_Buttons_UpDown.Height
            ' CInt rounds to the nearest integer, and halves go to the even number. The last
            ' button can therefore end a pixel or two short of, or past, the panel edge.
            Dim btn_Height As Integer = CInt((totalHeight - ((numBtn - 1) * var_RazmakIzmedjuBotuna)) / numBtn)

            '###################################################################
            'set heigh of the buttons
            Me.UltraButton_page_up.Height = btn_Height
            Me.UltraButton_up.Height = btn_Height
            Me.UltraButton_down.Height = btn_Height
            Me.UltraButton_page_down.Height = btn_Height

            ' Each button keeps its X position, and only its Y is recalculated.
            Dim newLocPGUP_X As Integer = Me.UltraButton_page_up.Location.X
            ' The Y position is index times (height plus gap). With the numbers above the tops are
            ' 0, 101, 202 and 303, so the last button ends at 399.
            Dim newLocPGUP_Y As Integer = 0 * (btn_Height) + (0 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_up.Location = New Point(newLocPGUP_X, newLocPGUP_Y)
            Dim newLocUP_X As Integer = Me.UltraButton_up.Location.X
            Dim newLocUP_Y As Integer = 1 * (btn_Height) + (1 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_up.Location = New Point(newLocUP_X, newLocUP_Y)
            Dim newLocDOWN_X As Integer = Me.UltraButton_down.Location.X
            Dim newLocDOWN_Y As Integer = 2 * (btn_Height) + (2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(newLocDOWN_X, newLocDOWN_Y)
            Dim newLocPGDOWN_X As Integer = Me.UltraButton_page_down.Location.X
            Dim newLocPGDOWN_Y As Integer = 3 * (btn_Height) + (3 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(newLocPGDOWN_X, newLocPGDOWN_Y)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034010" & vbNewLine & ex.ToString())
        End Try
    End Sub

    '############################################################################################
    ' JEDINJEN PRINT OPTION
    '############################################################################################
    Public Sub StartOption_TISAK()
        ' Printing needs the data that SetData stored. If SetData never ran, var_CurrentObj is
        ' Nothing, the next line throws and the exception is logged.
        Try
            ' An empty or missing table ends the routine silently, without showing the selection
            ' dialog.
            If Me.var_CurrentObj.DTable_Rekap_Poreza_FULL Is Nothing Then Exit Sub
            If Me.var_CurrentObj.DTable_Rekap_Poreza_FULL.Rows.Count = 0 Then Exit Sub

            '###########################################################
            Dim num_selected = 0
            ' The selection dialog is created in a Using block, so its choice is read before the
            ' dialog is disposed.
            Using objSelect As New frm_Pub_PRINT_SELECT
            objSelect.ShowDialog()
            ' Repainting and running pending messages redraws this form after the dialog closes,
            ' before a possibly slow output step starts.
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            '###########################################################
            'START OPTION
            num_selected = objSelect.v_Selected_Index
            End Using
            ' 1 prints to the POS printer, 2 prints A4, 3 creates a PDF, 4 creates Excel and 5
            ' sends e-mail. Any other value does nothing.
            Select Case num_selected
                Case 1
                    Call StartOption_PRINT_POS()
                Case 2
                    Call StartOption_PRINT_A4()
                Case 3
                    Call StartOption_CREATE_PDF()
                Case 4
                    Call StartOption_CREATE_EXCEL()
                Case 5
                    Call StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034011" & vbNewLine & ex.ToString())
        End Try
    End Sub
    '############################################################################################
    Public Sub StartOption_PRINT_POS()
        Try
            ' The POS print dialog gets the configured POS printer and the difference total, along
            ' with the report object and its print index on the next line.
            Dim objFrmPrint_Pos As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.var_CurrentObj.Total_RAZLIKA_Ukupno)
            ' PRINT_IZVJ_POPUSTI is the print index used for this report by all output routines
            ' except the Excel export.
            objFrmPrint_Pos.SetPrintObjectAndIndex(Me.var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_POPUSTI)
            objFrmPrint_Pos.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034012" & vbNewLine & ex.ToString())
        End Try
    End Sub
    '############################################################################################
    Public Sub StartOption_PRINT_A4()
        Try
            ' A4 printing loads the data with StartPrint before the dialog is shown modally.
            Dim objFrmPrint_A4 As New frm_Pub_PRINT_A4()
            objFrmPrint_A4.StartPrint(Me.var_CurrentObj, Enum_PrintIndex.PRINT_IZVJ_POPUSTI)
            objFrmPrint_A4.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034013" & vbNewLine & ex.ToString())
        End Try
    End Sub
    '############################################################################################
    Public Sub StartOption_CREATE_PDF()
        Try
            ' The file name is "<premises>_<device> <report title> <start>-<end>". With premises
            ' P1 and device N2 it starts "P1_N2 ", and both values are trimmed first. The Excel
            ' and e-mail routines build the same name.
            Dim tmpFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_IZVJESTAJ_POPUSTA + " " + Me.var_CurrentObj.Query_Date_Start.ToString("dd.MM.yyyy") + "-" + Me.var_CurrentObj.Query_Date_End.ToString("dd.MM.yyyy")

            ' The PDF helper gets the print index, the file name without an extension, and the
            ' report object.
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_IZVJ_POPUSTI, tmpFileName, Me.var_CurrentObj)
        Catch ex As Exception
            ' Unlike the print routines, the PDF, Excel and e-mail routines show the exception
            ' message to the user before logging it.
            Dim tmpMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            tmpMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034014" & vbNewLine & ex.ToString())
        End Try
    End Sub
    '############################################################################################
    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim tmpFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_IZVJESTAJ_POPUSTA + " " + Me.var_CurrentObj.Query_Date_Start.ToString("dd.MM.yyyy") + "-" + Me.var_CurrentObj.Query_Date_End.ToString("dd.MM.yyyy")
            ' This column count is passed as it is to the Excel helper, along with the file name,
            ' report object and grid.
            Dim tmpNumCols As Integer = 30

            '################################################
            'CREATE EXCEL
            mod_print_excel_CREATE_EXCEL(tmpNumCols, tmpFileName, Me.var_CurrentObj, Me.UltraGrid_Main)

        Catch ex As Exception
            Dim tmpMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            tmpMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034015" & vbNewLine & ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' E-mail uses the same file name and print index as the PDF export.
    ''' </summary>
    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim tmpFileName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim + "_" + varConfig_FISKALIZACIJA.v_NapUredaj.Trim + " " + str_Report_Title_IZVJESTAJ_POPUSTA + " " + Me.var_CurrentObj.Query_Date_Start.ToString("dd.MM.yyyy") + "-" + Me.var_CurrentObj.Query_Date_End.ToString("dd.MM.yyyy")

            '############################################
            'SEND as a MAIL
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_IZVJ_POPUSTI, tmpFileName, Me.var_CurrentObj)
        Catch ex As Exception
            ' Like the PDF and Excel routines, a failed send shows the exception message in an
            ' error box before it is logged.
            Dim tmpMsg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            tmpMsg.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("567034016" & vbNewLine & ex.ToString())
        End Try
    End Sub

End Class
