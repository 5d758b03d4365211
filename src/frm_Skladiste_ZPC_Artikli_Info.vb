' Shows the article rows of a period-bound data table in a grid, sorts each row by its warehouse
' quantity and decides whether the user may confirm. The constructor styles the controls first.
' The caller must then call SetData, which binds the grid, counts rows into three groups and may
' set Kol_Error_Exists. On Load the labels are filled according to that flag, so SetData has to
' run before the form is shown. Every handler catches its exceptions and logs them with its own
' numeric code instead of passing them on.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Skladiste_ZPC_Artikli_Info
    ''' <summary>
    ''' Holds the object given to SetData; its DTable is the grid's data source.
    ''' </summary>
    Private Currentobj As cls_rest_DATATABLE_WITH_PERIOD
    ''' <summary>
    ''' Only SetData sets this to True, when any row has a negative quantity, and nothing in the
    ''' form sets it back to False.
    ''' </summary>
    Dim Kol_Error_Exists As Boolean = False

#Region "INICIJALIZACIJA FORME"

    Public Sub New()
        Try
            InitializeComponent()
            ' Runs before any data is bound, so it fixes colours and button visibility early;
            ' SetData may still hide the OK button afterwards.
            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub cls_table_with_dates_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Depends on Kol_Error_Exists, so it gives the right texts only if SetData has already
            ' run.
            SetAllStaticStrings()
            UltraGrid_Main.BeginUpdate()
            Application.DoEvents()
            ' Jumping to the last row activates it, which raises AfterRowActivate and selects it;
            ' BeginUpdate and EndUpdate hold off repainting while the grid moves.
            UltraGrid_Main.PerformAction(UltraGridAction.LastRowInGrid)
            UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub cls_table_with_dates_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' With a negative quantity present, Enter is ignored and only Escape closes
                    ' the form; setting DialogResult closes a form shown modally.
                    If Kol_Error_Exists = False Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub SetAllStaticStrings()
        Try
            Me.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_MainLabel
            lbl_main.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_MainLabel
            lbl_stat_1.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_LblStat_1
            lbl_stat_2.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_LblStat_2
            lbl_stat_3.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_LblStat_3

            ' The key hint and the description colour follow the same flag, so the user sees that
            ' only exit is allowed when errors exist.
            If Kol_Error_Exists = False Then
                lab_F_options.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_Foptions
                lbl_description.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_Description_OK
                lbl_description.ForeColor = ObjSkin_FORMS.Form_ForeColor_Description
            Else
                lab_F_options.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_Foptions_ExitOnly
                lbl_description.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_Description_ERROR
                lbl_description.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322003" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Sub SetData(ByVal Inobj As cls_rest_DATATABLE_WITH_PERIOD)
        Try
            Currentobj = Inobj
            ' Binding the table raises the grid's InitializeLayout, which hides the columns and
            ' formats the five shown ones.
            UltraGrid_Main.DataSource = Currentobj.DTable

            ' An empty table shows a count of 0 and leaves all three counters at 0.
            lbl_count.Text = mod_LANGUAGE.frmMan_SkladStartZPCList_NrOf & " " & CStr(Currentobj.DTable.Rows.Count)

            Dim i As Integer
            Dim x As Integer = Currentobj.DTable.Rows.Count
            Dim Kol_DB As Double
            Dim Kol_OK As Integer = 0
            Dim Kol_NE As Integer = 0
            Dim Kol_Error As Integer = 0
            ' Each row falls into exactly one group. For example, quantities -2, 0, 5 and 3 give
            ' Kol_Error = 1, Kol_NE = 1 and Kol_OK = 2, and set the flag to True.
            For i = 0 To x - 1
                '''''''''''''''''''''''''''''''''
                'provjera kolicina
                Kol_DB = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Currentobj.DTable.Rows(i).Item("pcs_ar_kolicina_skladiste"))
                If Kol_DB < 0 Then
                    Kol_Error_Exists = True
                    Kol_Error = Kol_Error + 1
                ElseIf Kol_DB = 0 Then
                    'ZPC se NE kreira!!!!
                    Kol_NE = Kol_NE + 1
                Else
                    'ZPC se kreira
                    Kol_OK = Kol_OK + 1
                End If
                '''''''''''''''''''''''''''''''

            Next

            If Kol_Error_Exists = True Then
                ' Removes the mouse path to confirm, which matches the Enter check in KeyDown; in
                ' PC mode the button is already hidden by Display_GUI.
                UltraButton_OK.Visible = False
            End If

            ' These labels are set only after the whole loop, so an exception inside it leaves
            ' them with their previous text.
            lbl_count_for_ZPC.Text = CStr(Kol_OK)
            lbl_count_bez_ZPC.Text = CStr(Kol_NE)
            lbl_count_error.Text = CStr(Kol_Error)

        Catch ex As Exception
            ' The flag may already be True at this point, so a partly read table can still block
            ' confirming.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "GUI FUNKCIJE"

    Private Sub Display_GUI()
        Try

            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_SORTBY(lbl_count)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(lbl_stat_3)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_OK(lbl_count_for_ZPC)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(lbl_count_bez_ZPC)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_ERROR(lbl_count_error)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_OK)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' In PC mode the grid fills the form and all buttons are hidden, so the keyboard hint
            ' label is the only guide. In the other mode the buttons are shown and the hint is
            ' hidden.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraGrid_Main.Dock = DockStyle.Fill
                UltraButton_OK.Visible = False
                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False
                lab_F_options.Visible = True
            Else
                UltraButton_OK.Visible = True
                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True
                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322005" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "EVENTI"

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_down.Click, UltraButton_up.Click, UltraButton_page_up.Click
        Try
            Dim UltraButton_Help As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            ' The navigation helper receives the button's Name, so renaming one of these four
            ' buttons changes what it does.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, UltraButton_Help.Name)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This button is visible only when there are no negative quantities and the program is not in
    ''' PC mode.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_OK.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322008" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "UAGE GRID"

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection on the active row, whether it was moved by the keyboard, the
            ' navigation buttons or Load.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As System.Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Hides every column and blocks editing, then the calls below set header text, format,
            ' width and alignment for five named columns, each of which must exist in DTable.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines give room for the headers below, which join two strings with a line
            ' break.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 170, HAlign.Left, HAlign.Left, 0)

            ' N2 shows the prices with two decimals, and N3 below shows the stock quantity with
            ' three.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_old_price_mpc", str_GridHeader_STARA_MPC_1 & vbNewLine & str_GridHeader_STARA_MPC_2, "N2", 70, HAlign.Right, HAlign.Right, 1)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_new_price_mpc", str_GridHeader_NOVA_MPC_1 & vbNewLine & str_GridHeader_NOVA_MPC_2, "N2", 70, HAlign.Right, HAlign.Right, 2)
            ' The quantity column is the same one SetData reads to sort rows into the three
            ' groups.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_ar_kolicina_skladiste", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N3", 80, HAlign.Right, HAlign.Right, 3)
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pcs_info", str_GridHeader_INFO_PORUKA, "", 150, HAlign.Right, HAlign.Right, 4)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("7322010" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
