' Shows a list of PRIMKA records in an UltraGrid, with the period, the record count and summed
' totals in labels. The user can move through the rows, open one record's details in another form,
' or export the grid to an .xls file. The constructor creates and styles the controls, and the
' Load handler fills the static captions. A caller then passes a cls_sklad_PRIMKA_List to SetData,
' which binds its PrimkeDView to the grid and fills the total labels. The stored list object is
' shared state: the Excel export reads its query dates, and the detail view reads pr_id_pk from
' the active grid row. Every handler catches its own exceptions and logs them with a numeric code.
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.Misc


Public Class frm_Custom_CALVATEC_Primke_Lista

    ''' <summary>
    ''' Assigned only in SetData and Nothing until then, so an export started before SetData fails
    ''' on QueryObj and lands in the export's error handler.
    ''' </summary>
    Public CurObj_lista_primka As cls_sklad_PRIMKA_List
    Public var_CurrentSortByIndex As Integer
    Private var_ListView_Index As Integer = 0

    '************************************************************************************
    '   FORM INIT/LOAD...
    '************************************************************************************
    Public Sub New()
        Try

            InitializeComponent()
            ' Runs after InitializeComponent because it styles controls that InitializeComponent
            ' creates; called any earlier, every control reference would be Nothing.
            Display_GUI()

            ' The toolbar setting decides whether the form keeps a fixed frame or shows no border
            ' at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_Lista_Primke_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Load fires when the form is shown, which is usually after SetData has run. So this
            ' restores lbl_Stat4's caption, but the label stays hidden because SetData set its
            ' Visible to False.
            Call SetAllStaticStrings()
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_Lista_Primke_KeyDown(sender As Object, _
                                                     e As System.Windows.Forms.KeyEventArgs) _
                                                     Handles Me.KeyDown
        Try
            ' Setting DialogResult on a form shown with ShowDialog closes it, so Escape behaves
            ' the same as the Cancel button.
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977003" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub SetAllStaticStrings()
        Try
            '
            Me.Text = frm_Sklad_List_PrimIzdat_Primka_MainLabel
            ' The configured naming mode picks which of the two headline captions the main label
            ' shows.
            If varConfig_RAD_OSNOVNO.varConfig_SKLADISTE_PRIMKA_NAZIV = Enum_SKLADISTE_PRIMKA_NAZIV._PRIMKA Then
                lbl_main.Text = frm_Sklad_List_PrimIzdat_Primka_MainLabel
            Else
                lbl_main.Text = frm_Sklad_List_PrimIzdat_PrimkaKalkulacija_MainLabel
            End If

            lbl_Stat1.Text = str_PT_OSNOVICA
            lbl_Stat2.Text = str_PT_PDV
            lbl_Stat3.Text = str_PT_UKUPNO
            lbl_Stat4.Text = str_PT_POVRATNA_NAKNADA
            lbl_Stat5.Text = str_PT_UKUPNO_STAVKI

            '
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_sklad_PRIMKA_List)
        Try

            Me.CurObj_lista_primka = InObj

            ' Both ends of the query range are written day.month.year with a four-digit year and
            ' joined by " - ".
            lbl_period.Text = str_RAZDOBLJE & " " & CurObj_lista_primka.QueryObj.DateStart.ToString("dd.MM.yyyy") & " - " & CurObj_lista_primka.QueryObj.DateEnd.ToString("dd.MM.yyyy")
            ' Counts the rows in the bound view at this moment; the sort applied further down
            ' reorders the rows but does not change this number.
            lbl_nr.Text = frm_Sklad_List_PrimIzdat_Primka_NrOf_Static & " " & CStr(CurObj_lista_primka.PrimkeDView.Count)

            ' The return-fee total and its caption are cleared and hidden whatever the data holds,
            ' so that figure never appears in the footer.
            lbl_POVRATNA_NAKNADA.Text = ""
            lbl_Stat4.Text = ""
            lbl_POVRATNA_NAKNADA.Visible = False
            lbl_Stat4.Visible = False

            'TOTAL
            lbl_OSNOVICA.Text = InObj.count_OSNOVICA.ToString("####,##0.00")
            ' InObj and CurObj_lista_primka are the same object after the assignment above. The
            ' format adds group separators and two decimals, so 1234.5 shows as 1,234.50 under a
            ' culture that groups with commas.
            lbl_PDV.Text = InObj.count_PDV.ToString("####,##0.00")
            lbl_TOTAL.Text = InObj.count_UKUPNO.ToString("####,##0.00")
            lbl_count_stavke.Text = CurObj_lista_primka.count_STAVKE.ToString()


            ' Assigning the data source raises InitializeLayout, which hides the columns and then
            ' reveals and captions only the chosen ones.
            UltraGrid_Main.DataSource = CurObj_lista_primka.PrimkeDView
            ' Sorts ascending by pr_sys_broj; the grid follows the view's row order.
            CurObj_lista_primka.PrimkeDView.Sort = "pr_sys_broj"

            ' Runs after the sort, so the last row is the one with the highest pr_sys_broj.
            mod_ultra_grid_SelectRow_Last(UltraGrid_Main)

        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977115" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '************************************************************************************
    '   DISPLAY GUI
    '************************************************************************************
    Private Sub Display_GUI()

        Try


            'FORM COLOR...
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            'LABELS main
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            ' Each label goes through the skin helper that matches its role: headline,
            ' description, value or static caption.
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_nr)

            'LABELS status
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_POVRATNA_NAKNADA)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_OSNOVICA)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_TOTAL)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_count_stavke)

            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat3)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat4)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat5)

            'ULTRAGRID
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            'BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Excel)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_DetaljiPrimke)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)


        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977006" & vbNewLine & ex.ToString)
        End Try
    End Sub


    '************************************************************************************
    '   RESIZE
    '************************************************************************************

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try

            Dim i_count_buttons As Integer
            Dim i_master_height As Integer
            Dim i_button_height As Integer

            'EDIT PANEL BOTTOM BUTTONS
            i_count_buttons = 4
            i_master_height = Me.Panel_Buttons_UpDown.Height
            ' Splits the panel height among four buttons after reserving three gaps. For a height
            ' of 200 and a gap of 4, (200 - 12) / 4 gives 47, and the buttons start at 0, 51, 102
            ' and 153.
            i_button_height = CInt((i_master_height - (i_count_buttons - 1) * var_RazmakIzmedjuBotuna) / i_count_buttons)

            Me.UltraButton_page_up.Height = i_button_height
            Me.UltraButton_up.Height = i_button_height
            Me.UltraButton_down.Height = i_button_height
            Me.UltraButton_page_down.Height = i_button_height

            Me.UltraButton_page_up.Location = New System.Drawing.Point(UltraButton_page_up.Location.X, 0)
            ' Each Y position is the number of buttons above, multiplied by the button height plus
            ' one gap; the X position is kept unchanged.
            Me.UltraButton_up.Location = New System.Drawing.Point(UltraButton_up.Location.X, i_button_height + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New System.Drawing.Point(UltraButton_down.Location.X, 2 * i_button_height + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New System.Drawing.Point(UltraButton_page_down.Location.X, 3 * i_button_height + 3 * var_RazmakIzmedjuBotuna)

            ' The bottom button absorbs the rounding. For a height of 203, CInt(47.75) is 48, the
            ' last button starts at 156, and its height becomes 47 so that it ends exactly at the
            ' panel's bottom edge.
            Me.UltraButton_page_down.Height = i_master_height - UltraButton_page_down.Location.Y

        Catch ex As Exception

            mod_log_ErrorFileWrite("977337" & vbNewLine & ex.ToString)

        End Try


    End Sub

    '************************************************************************************
    '   GRID
    '************************************************************************************

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, _
                                                e As System.EventArgs) _
                                                Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Marks the newly activated row as selected so the highlight follows activation by
            ' keyboard, click or the navigation buttons.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, _
                                                                             e As InitializeLayoutEventArgs) _
                                                                             Handles UltraGrid_Main.InitializeLayout
        Try

            ' Column Header
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            ' All columns are first hidden and made read-only, so only the columns configured
            ' below appear. Two header lines fit the captions that are split with vbNewLine.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            ' The trailing numbers run from 0 to 11 in the order the columns are listed here. Text
            ' columns get an empty format, and amount columns get N2 with right alignment.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_sys_broj", _
                                                                    str_GridHeader_RED_BROJ_1 & vbNewLine & str_GridHeader_RED_BROJ_2, _
                                                                    "", 40, HAlign.Left, HAlign.Left, 0)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_broj", _
                                                                    str_GridHeader_BROJ_PRIMKE_1 & vbNewLine & str_GridHeader_BROJ_PRIMKE_2, _
                                                                    "", 70, HAlign.Left, HAlign.Left, 1)
            ' This column also shows hours and minutes.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_datum_knjizenja", _
                                                                    str_GridHeader_DATUM_KNJIZENJA_1 & vbNewLine & str_GridHeader_DATUM_KNJIZENJA_2, _
                                                                    "dd.MM.yyyy HH:mm", 100, HAlign.Left, HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "do_name", _
                                                                    str_GridHeader_NAZIV_DOBAVLJACA_1 & vbNewLine & str_GridHeader_NAZIV_DOBAVLJACA_2, _
                                                                    "", 80, HAlign.Left, HAlign.Left, 3)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_osnovica", _
                                                                    str_GridHeader_OSNOVICA, _
                                                                    "N2", 60, HAlign.Right, HAlign.Right, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_PDV", _
                                                                    str_GridHeader_PDV, _
                                                                    "N2", 50, HAlign.Right, HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_ukupno", _
                                                                    str_GridHeader_UKUPNO, _
                                                                    "N2", 70, HAlign.Right, HAlign.Right, 6)
            ' The add_marza_value header joins the total caption with the margin caption on a
            ' second line.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "add_marza_value", _
                                                                    str_GridHeader_UKUPNO & vbNewLine & str_GridHeader_MARZA, _
                                                                    "N2", 70, HAlign.Right, HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_zaduzenje_pov_naknada", _
                                                str_GridHeader_POVR_NAK_1 & vbNewLine & str_GridHeader_POVR_NAK_2, _
                                                "N2", 64, HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_zaduzenje_vpc", _
                                                str_GridHeader_ZADUZENJE_VPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_VPC_2, _
                                                "N2", 64, HAlign.Right, HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_zaduzenje_pdv", _
                                                str_GridHeader_ZADUZENJE_PDV_1 & vbNewLine & str_GridHeader_ZADUZENJE_PDV_2, _
                                                "N2", 64, HAlign.Right, HAlign.Right, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pr_zaduzenje_mpc", _
                                                str_GridHeader_ZADUZENJE_MPC_1 & vbNewLine & str_GridHeader_ZADUZENJE_MPC_2, _
                                                "N2", 64, HAlign.Right, HAlign.Right, 11)


        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977009" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As System.EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            Dim myButton As UltraButton = CType(sender, UltraButton)
            ' One handler serves all four buttons. The helper receives the button's Name, so
            ' renaming any of these buttons in the designer changes what the helper is given.
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, myButton.Name)
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("97300028" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '************************************************************************************
    '   BUTTONS
    '************************************************************************************
    Private Sub UltraButton_DetaljiPrimke_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_DetaljiPrimke.Click
        Try
            Call StartOption_PRIMKE_DETALJI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("97453451" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(sender As Object, e As System.EventArgs) Handles UltraButton_Excel.Click
        Try
            ' Despite the handler's name, it is wired to the Excel button and runs the export.
            Call StartOption_PRIMKE_CREATE_EXCEL()
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As System.Exception
            mod_log_ErrorFileWrite("977023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRIMKE_CREATE_EXCEL()
        Try

            ' The file name joins the trimmed premises and device codes, "_ListaPrimki" and the
            ' query range as yyyyMMdd-yyyyMMdd, followed by the .xls extension.
            Dim xl_file As String = _
                              varConfig_FISKALIZACIJA.v_PoslProstor.Trim & _
                              "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & _
                              "_ListaPrimki" & _
                              "_" & CurObj_lista_primka.QueryObj.DateStart.ToString("yyyyMMdd") & "-" & CurObj_lista_primka.QueryObj.DateEnd.ToString("yyyyMMdd") & _
                              ".xls"
            ' Removes every space, including any spaces inside the configured codes.
            xl_file = xl_file.Replace(" ", "")

            Dim my_directory As String = ""
            Dim ext As String = "xls"
            ' The corrected name is used only as the dialog's default; mod_excel_SAVE receives
            ' xl_file as its last argument.
            Dim FileName As String = mod_public_Check_And_CorrectFileName(xl_file)
            Using saveFileDialog As SaveFileDialog = New SaveFileDialog
            saveFileDialog.DefaultExt = "." & ext
            saveFileDialog.Filter = ext & " Files|*." & ext
            saveFileDialog.FileName = FileName
            ' The dialog opens in the configured folder only when one is set; otherwise it keeps
            ' its own default.
            If mod_custom_CALVATEC_DEFAULT_FOLDER <> "" Then saveFileDialog.InitialDirectory = mod_custom_CALVATEC_DEFAULT_FOLDER


            ' Exit Sub inside the Using block still disposes the dialog before leaving.
            If (saveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                my_directory = saveFileDialog.FileName
            Else
                Exit Sub
            End If
            End Using
            ' Stops when no path was obtained, so mod_excel_SAVE is never called with an empty
            ' path.
            If my_directory = "" Then
                Exit Sub
            End If


            ' Exports the grid as it is bound and laid out, with the fixed sheet name.
            ExcelExporterObj.mod_excel_SAVE(Me.UltraGrid_Main, my_directory, "BLUE POS SHEET", xl_file)
            '
            If varConfig_PRINT_OPTIONS.Config_OPEN_FILE_AFTER_PRINT_XLS Then
                '
                Dim msg As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & my_directory & ". " & str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
                ' When the configuration asks to open files after export, the user is asked first,
                ' and OK opens the file with its associated program.
                msg.ShowDialog()
                If msg.DialogResult = Windows.Forms.DialogResult.OK Then
                    Try
                        System.Diagnostics.Process.Start(my_directory)
                    Catch ex As System.Exception
                        ' A failure to open the file is shown to the user but is not logged, and
                        ' the export still counts as done.
                        Dim myform As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
                        myform.ShowDialog()
                        myform.Dispose()
                    End Try
                End If
                msg.Dispose()
                '
            Else
                ' Without that setting, the user is only told where the file was saved.
                Dim msg As New frm_Pub_MESSAGEBOX(str_Excel_MsgBox_FILE_CREATED & vbNewLine & my_directory & ".", Enum_MessageBox.MSG_INFO)
                msg.ShowDialog()
                msg.Dispose()
            End If

        Catch ex As System.Exception
            ' Any failure while building the name or exporting is both shown to the user and
            ' logged.
            Dim msg As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msg.ShowDialog()
            msg.Dispose()
            mod_log_ErrorFileWrite("499088877704" & vbNewLine & ex.ToString)
            Exit Sub
        End Try
    End Sub

    Public Sub StartOption_PRIMKE_DETALJI()
        Try

            ' Does nothing when no row is active, for example when the list is empty.
            If UltraGrid_Main.ActiveRow Is Nothing = False Then

                Dim myrow As UltraGridRow = UltraGrid_Main.ActiveRow
                ' pr_id_pk is still in the grid's band although it is hidden, because
                ' InitializeLayout hides columns rather than removing them.
                Dim ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(myrow.Cells("pr_id_pk").Value)

                Dim ObjItem As cls_sklad_PRIMKA_Item
                ' The full record is reloaded from the database by its key instead of being built
                ' from the grid row.
                ObjItem = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_BY_ID(ID)

                ' The detail form is modal, so this list waits until it closes, and the form is
                ' disposed afterwards.
                Dim myform As New frm_Custom_CALVATEC_Primka_Item
                myform.SetData(ObjItem)
                myform.ShowDialog()
                myform.Dispose()
                '
            End If

        Catch ex As System.Exception
            ' Errors from the lookup or the detail form are shown to the user and then logged.
            Dim myform As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            myform.ShowDialog()
            mod_log_ErrorFileWrite("49345345704" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
