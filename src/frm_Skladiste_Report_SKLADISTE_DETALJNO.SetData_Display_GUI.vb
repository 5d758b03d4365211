' Fills a detailed warehouse stock report window: it builds lookup tables for the sort and filter
' choices, puts localized texts on labels and buttons, applies skin styling and binds a report
' object's DataView to the grid and chart. SetData is the entry point. It stores the report object
' in var_CurrentObj and binds the grid, then resets sorting to index 1 and clears the row filter,
' and finally recolors rows and fills the summary labels. Apply_SortByCurrentIndex reads
' var_CurrentObj, so it only works after SetData has assigned it. Display_GUI picks between a PC
' layout, with touch buttons hidden and F-key hints shown, and a button layout whose side panel is
' laid out by the resize handler.
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Skladiste_Report_SKLADISTE_DETALJNO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a two-column table pairing a numeric sort index with its display text. Indexes 1 to 4
    ''' match the cases handled in Apply_SortByCurrentIndex. If an exception occurs, the partly
    ''' filled table is still returned, so callers get a table rather than Nothing.
    ''' </summary>
    Public Function CreateSortBy_Datatable() As DataTable
        Dim dt As New DataTable
        Try
            dt.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
            dt.Columns.Add("SortByName", System.Type.GetType("System.String"))

            dt.Rows.Add(1, str_SortBy_NAZIV_ARTIKLA)
            dt.Rows.Add(2, str_SortBy_SIFRA)
            dt.Rows.Add(3, str_SortBy_GRUPA_ARTIKLA)
            dt.Rows.Add(4, str_SortBy_STANJE_NA_SKLADISTU)


            Return dt
        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887002" + vbNewLine + ex.ToString)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Only sets caption texts on the form, labels and buttons. Colors and fonts are applied
    ''' separately in Display_GUI.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_StanjeSklad_MainString_Detaljno
            Me.lbl_main.Text = frm_StanjeSklad_MainString_Detaljno
            Me.lbl_stat_1.Text = str_PT_UKUPNO_STANJE_PO_VPC
            Me.lbl_stat_2.Text = str_PT_UKUPNO_STANJE_PO_MPC
            Me.lbl_stat_4.Text = str_PT_UKUPNA_NABAVNA_VRIJEDNOST
            Me.lbl_stat_5.Text = str_PT_PRETRAGA

            Me.lab_F_options_1.Text = frm_StanjeSklad_Foption_1
            Me.lab_F_options_2.Text = frm_StanjeSklad_Foption_2

            Me.UltraButton_Graf.Text = str_Btn_Graf
            Me.UltraButton_Graf_Text.Text = str_Btn_Graf_Text
            Me.UltraButton_Graf_All.Text = str_Btn_Graf_All
            Me.UltraButton_Graf_Plus.Text = str_Btn_Graf_Plus
            Me.UltraButton_Graf_Minus.Text = str_Btn_Graf_Minus
            Me.UltraButton_Graf_Left.Text = str_Btn_Graf_Left
            Me.UltraButton_Graf_LeftAll.Text = str_Btn_Graf_LeftAll
            Me.UltraButton_Graf_Right.Text = str_Btn_Graf_Right
            Me.UltraButton_Graf_RightAll.Text = str_Btn_Graf_RightAll

            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            Me.UltraButton_Filter.Text = str_Btn_FILTER
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887003" + vbNewLine + ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Maps var_CurrentObj.SortBy_Index to a DataView sort expression, stores the matching
    ''' description on the report object and mirrors it in lbl_SortBy. An index outside 1 to 4
    ''' matches no case, so the previous sort stays in force, but the chart text is still refreshed.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try
            Select Case var_CurrentObj.SortBy_Index
                Case 1
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_NAZIV_ARTIKLA
                    Me.lbl_SortBy.Text = str_REDOSLIJED + " " + str_SortBy_NAZIV_ARTIKLA
                Case 2
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "ar_sifra"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_SIFRA_ARTIKLA
                    Me.lbl_SortBy.Text = str_REDOSLIJED + " " + str_SortBy_SIFRA_ARTIKLA
                Case 3
                    ' The secondary key ar_naziv orders articles alphabetically within each group.
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "ga_name, ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_GRUPA_ARTIKLA
                    Me.lbl_SortBy.Text = str_REDOSLIJED + " " + str_SortBy_GRUPA_ARTIKLA
                Case 4
                    ' Sorts ascending by quantity, so the lowest and negative stock rows come
                    ' first. Rows with equal stock fall back to name order.
                    var_CurrentObj.DView_STANJE_SKLADISTA.Sort = "kol_stanje, ar_naziv"
                    var_CurrentObj.SortBy_Description = str_REDOSLIJED + " " + str_SortBy_STANJE_NA_SKLADISTU
                    Me.lbl_SortBy.Text = str_REDOSLIJED + " " + str_SortBy_STANJE_NA_SKLADISTU
            End Select

            ' Refills the chart text from the view after the sort changes, labelling by article
            ' name with four decimals and thousands grouping.
            SET_GUI_FORMS_ULTRACHART_COLUMN_REFILL_CHART_TEXT(Me.UltraChart_Main, var_CurrentObj.DView_STANJE_SKLADISTA, "ar_naziv", "<DATA_VALUE:###,0.0000>")

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887004" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Filter options 0 to 3, where 0 means no filter; SetData uses index 0 as its default. Unlike
    ''' CreateSortBy_Datatable there is no Try block, so any exception reaches the caller.
    ''' </summary>
    Private Function CreateFilter_DTable() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("FilterIndex", System.Type.GetType("System.Int32"))
        dt.Columns.Add("FilterName", System.Type.GetType("System.String"))

        dt.Rows.Add(0, frm_StanjeSklad_FilterOption_BEZ_FILTERA)
        dt.Rows.Add(1, frm_StanjeSklad_FilterOption_ISPOD_MIN_VRIJEDNOSTI)
        dt.Rows.Add(2, frm_StanjeSklad_FilterOption_ISPOD_NULTE_VRIJEDNOSTI)
        dt.Rows.Add(3, frm_StanjeSklad_FilterOption_IZNAD_NULTE_VRIJEDNOSTI)

        Return dt
    End Function


    ''' <summary>
    ''' Walks the grid's top-level rows and sets each row's fore color from its stock and minimum
    ''' quantity. Because the color is stored on each row's appearance, this has to run again after
    ''' the rows change. Examples: stock 3 with minimum 5 gets the error color, stock 5 with minimum
    ''' 5 gets the normal color, and stock -1 gets the error color whatever the minimum.
    ''' </summary>
    Public Sub RedisplayGridForeColor()
        Try
            Dim Stanje As Double
            Dim MinKol As Double
            Dim rowCurrent As Infragistics.Win.UltraWinGrid.UltraGridRow

            Dim EnumRows As Infragistics.Win.UltraWinGrid.RowEnumerator = UltraGrid_Main.Rows.GetEnumerator

            While EnumRows.MoveNext()
                rowCurrent = EnumRows.Current

                Stanje = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowCurrent.Cells("kol_stanje").Value)
                MinKol = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(rowCurrent.Cells("ar_min_kol").Value)


                ' Testing for negative stock first flags it even when the minimum is itself
                ' negative. For example, stock -2 with minimum -5 would pass the second test
                ' alone.
                If Stanje < 0 Then
                    rowCurrent.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                ElseIf Stanje < MinKol Then
                    rowCurrent.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
                Else
                    rowCurrent.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_ForeColor
                End If
            End While

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("4475007705" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. var_CurrentObj must be assigned first because every later step reads it.
    ''' The grid is bound before sorting so it shows the sorted view. Colors and the row count are
    ''' applied only after sort and filter are reset, so they reflect the full unfiltered list.
    ''' </summary>
    Public Sub SetData(InObj As cls_sklad_REPORT_Stanje_Detaljno)
        Try
            var_CurrentObj = InObj

            Me.UltraGrid_Main.DataSource = var_CurrentObj.DView_STANJE_SKLADISTA

            var_CurrentObj.SortBy_Index = 1
            Call Apply_SortByCurrentIndex()

            var_CurrentObj.Filter_Main_Index = 0
            var_CurrentObj.Filter_Main_Description = frm_StanjeSklad_FilterOption_BEZ_FILTERA
            ' An empty RowFilter shows every row, matching filter index 0.
            var_CurrentObj.DView_STANJE_SKLADISTA.RowFilter = ""

            ' set grid fore color
            RedisplayGridForeColor()

            lbl_filter.Text = str_PT_FILTER + " " + var_CurrentObj.Filter_Main_Description

            ' Counts the grid's top-level rows, which are the rows coming through the DataView
            ' after the filter was cleared.
            lbl_ListCount.Text = frm_StanjeSklad_CountLabel + " " & Me.UltraGrid_Main.Rows.Count

            ' The report date is shown as day.month.year followed by 24-hour time.
            lbl_Desciption.Text = str_PT_NA_DAN + " " + var_CurrentObj.DateEnd.ToString("dd.MM.yyyy HH:mm")

            ' The format "####,##0.00" groups thousands and keeps two decimals, using the current
            ' culture's separators. For example, 1234.5 displays as 1,234.50 in an English
            ' culture.
            lbl_total_nab_po_vpc.Text = var_CurrentObj.Total_Stanje_Nabava_VPC.ToString("####,##0.00")
            lbl_total_po_vpc.Text = var_CurrentObj.Total_Stanje_VPC.ToString("####,##0.00")
            lbl_total_po_mpc.Text = var_CurrentObj.Total_Stanje_MPC.ToString("####,##0.00")

            ' Builds the chart from both the table and the sorted view, using article names as
            ' categories and kol_stanje as values, with the same four-decimal label format as the
            ' sort refresh.
            SET_GUI_FORMS_ULTRACHART_COLUMN(Me.UltraChart_Main, var_CurrentObj.DTable_STANJE_SKLADISTA, var_CurrentObj.DView_STANJE_SKLADISTA, "ar_naziv", "kol_stanje", "<DATA_VALUE:###,0.0000>")

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887006" + vbNewLine + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sizes the first split panel from enum_FrmListView. A distance of 0 collapses it, the full
    ''' height gives it everything, and the middle case gives it a third. For example, a height of
    ''' 600 yields 200. Height / 3 is a Double that is converted to Integer, so a height of 601
    ''' gives 200.
    ''' </summary>
    Public Sub DisplayGraphAndList()
        Try

            Select Case enum_FrmListView
                Case Enum_FormListView.LIST_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = 0
                Case Enum_FormListView.LIST_AND_GRAPH
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height / 3
                Case Enum_FormListView.GRAPH_FULL_SCREEN
                    Me.SplitContainerMain.SplitterDistance = Me.SplitContainerMain.Height
            End Select

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887007" + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies skin colors and fonts through the shared SET_GUI_FORMS helpers, then chooses the
    ''' layout by program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Desciption)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_filter)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_search)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_4)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_5)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_total_nab_po_vpc)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_total_po_vpc)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_total_po_mpc)

            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_SortBy)
            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_ListCount)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_2)

            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_Text)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_All)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_Plus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_Minus)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_Left)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_LeftAll)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_Right)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Graf_RightAll)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Filter)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)


            ' In the PC layout the touch navigation panels and buttons are hidden, the grid fills
            ' the form and the F-key hint labels appear. Every control is set in both branches, so
            ' calling this again switches the layout cleanly.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_Graf.Visible = False
                Me.UltraButton_Graf_Text.Visible = False
                Me.UltraButton_Graf_All.Visible = False
                Me.UltraButton_Graf_Plus.Visible = False
                Me.UltraButton_Graf_Minus.Visible = False
                Me.UltraButton_Graf_Left.Visible = False
                Me.UltraButton_Graf_LeftAll.Visible = False
                Me.UltraButton_Graf_Right.Visible = False
                Me.UltraButton_Graf_RightAll.Visible = False

                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Filter.Visible = False
                Me.UltraButton_Tisak.Visible = False

                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_Keyboard.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False


                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                ' The grid's Dock is not set in this branch, so it keeps its current value.
                Me.Panel_Buttons_UpDown.Visible = True
                Me.Panel_Bottom_Buttons.Visible = True

                Me.UltraButton_Graf.Visible = True
                Me.UltraButton_Graf_Text.Visible = True
                Me.UltraButton_Graf_All.Visible = True
                Me.UltraButton_Graf_Plus.Visible = True
                Me.UltraButton_Graf_Minus.Visible = True
                Me.UltraButton_Graf_Left.Visible = True
                Me.UltraButton_Graf_LeftAll.Visible = True
                Me.UltraButton_Graf_Right.Visible = True
                Me.UltraButton_Graf_RightAll.Visible = True

                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Filter.Visible = True
                Me.UltraButton_Tisak.Visible = True

                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_Keyboard.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True


                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If


        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887008" + vbNewLine + ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Divides the panel height into five equal button slots separated by var_RazmakIzmedjuBotuna
    ''' gaps and stacks the buttons top to bottom. Example: with height 300 and gap 5, (300 - 4*5) /
    ''' 5 = 56, so the buttons sit at y = 0, 61, 122, 183 and 244.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim UpDonw_ButtonsNum As Integer = 5

            Dim panel_buttons_UPDOWN_Height As Integer

            Dim UpDown_ButtonHeigth As Integer


            panel_buttons_UPDOWN_Height = Panel_Buttons_UpDown.Height


            ' Four gaps lie between five buttons, hence (count - 1) gaps. CInt rounds the result,
            ' so the slots may not add up exactly to the panel height.
            UpDown_ButtonHeigth = CInt((panel_buttons_UPDOWN_Height - ((UpDonw_ButtonsNum - 1) * var_RazmakIzmedjuBotuna)) / UpDonw_ButtonsNum)


            ' set min height
            Me.UltraButton_page_up.Height = UpDown_ButtonHeigth
            Me.UltraButton_up.Height = UpDown_ButtonHeigth
            Me.UltraButton_down.Height = UpDown_ButtonHeigth
            Me.UltraButton_page_down.Height = UpDown_ButtonHeigth

            Me.UltraButton_Keyboard.Height = UpDown_ButtonHeigth


            ' set location inside panel 
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, UpDown_ButtonHeigth + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, (2 * UpDown_ButtonHeigth) + (2 * var_RazmakIzmedjuBotuna))
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, (3 * UpDown_ButtonHeigth) + (3 * var_RazmakIzmedjuBotuna))

            Me.UltraButton_Keyboard.Location = New Point(Me.UltraButton_Keyboard.Location.X, (4 * UpDown_ButtonHeigth) + (4 * var_RazmakIzmedjuBotuna))

            ' Stretches the keyboard button to the panel bottom to absorb rounding. Example:
            ' height 302 gives (302 - 20) / 5 = 56.4, rounded to 56, so the keyboard button starts
            ' at 244 and gets a height of 58 instead of 56.
            Me.UltraButton_Keyboard.Height = panel_buttons_UPDOWN_Height - Me.UltraButton_Keyboard.Location.Y

        Catch ex As Exception
            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("43887009" + vbNewLine + ex.ToString)
        End Try
    End Sub

End Class
