''' <summary>
''' Shows a grid of article rows with stock quantity, retail value, card balance and difference
''' columns, plus a total difference label, all taken from a cls_sklad_SERVIS_Neuskladeni_Artikli
''' object passed to SetData. The constructor styles the controls, sets the texts and picks the
''' border style, but no data is shown until SetData binds the object's DataView. Binding raises
''' InitializeLayout, which sets up the columns and resets sorting to option 1. F2 or the Redoslijed
''' button opens a sort picker, whose choice goes through CurObj.SortBy_Index into
''' Apply_SortByCurrentIndex. The program type decides whether the touch navigation buttons or the
''' F-key hint label are shown.
''' </summary>
Public Class frm_Skladiste_Servis_NEUSKLADENI_ARTIKLI
    ''' <summary>
    ''' Assigned only in SetData; InitializeLayout and the sort methods dereference it, so it must
    ''' be set before the grid gets a data source.
    ''' </summary>
    Public CurObj As cls_sklad_SERVIS_Neuskladeni_Artikli

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Styling and visibility are done before the texts are set; the exception handler logs
            ' a failure with a fixed code and the form is still created.
            Call Display_GUI()
            Call SetAllStaticStrings()

            ' With the toolbar option on, the form keeps a fixed border; otherwise it is
            ' borderless.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671200" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_NeuskladjeniArtikli_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F2 does the same as the Redoslijed button; Escape sets DialogResult to Cancel, which
            ' closes the form when it is shown modally.
            If e.KeyCode = Keys.F2 Then
                Call StartOption_REDOSLIJED()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671201" & vbNewLine & ex.ToString)
        End Try
    End Sub


    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_Sklad_NeuskladeniArtikli_MainLabel
            Me.lbl_main.Text = frm_Sklad_NeuskladeniArtikli_MainLabel
            Me.lbl_description.Text = frm_Sklad_NeuskladeniArtikli_Description
            Me.lab_F_options.Text = frm_Sklad_NeuskladeniArtikli_Foption
            Me.lbl_stat_1.Text = frm_Sklad_NeuskladeniArtikli_LblStat_1
            Me.UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671202" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetData(ByVal InObj As cls_sklad_SERVIS_Neuskladeni_Artikli)
        Try
            CurObj = InObj

            ' The count comes from the DataView, so it is the number of rows the view exposes, not
            ' necessarily the size of the underlying table.
            Me.lbl_nr.Text = frm_Sklad_NeuskladeniArtikli_NrOf_Static & " " & CStr(CurObj.Lista_DView.Count)
            ' Setting DataSource raises InitializeLayout, which reads CurObj; that is why CurObj
            ' is assigned first.
            Me.UltraGrid_Main.DataSource = CurObj.Lista_DView
            ' Custom format with group separators and two decimals, e.g. 12345.6 becomes
            ' "12,345.60" under a culture using comma grouping and dot decimals.
            Me.lbl_total_razlika.Text = CurObj.Total_Razlika.ToString("####,##0.00")
            Call mod_ultra_grid_SelectRow_Last(Me.UltraGrid_Main)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671203" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The SortIndex values 1 to 3 must match the Case values in Apply_SortByCurrentIndex; a new
    ''' sort option needs a row here and a Case there.
    ''' </summary>
    Public Function GetDatatable_REDOSLIJED() As DataTable
        Dim tmpDataTable As New DataTable

        tmpDataTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        tmpDataTable.Columns.Add("SortByName", Type.GetType("System.String"))

        tmpDataTable.Rows.Add(1, str_SortBy_NAZIV_ARTIKLA)
        tmpDataTable.Rows.Add(2, str_SortBy_GRUPA_ARTIKLA)
        tmpDataTable.Rows.Add(3, str_SortBy_RAZLIKA)

        Return tmpDataTable
    End Function

    Public Sub StartOption_REDOSLIJED()
        Try
            ' The picker is disposed when the Using block ends, so its selected row is read inside
            ' the block.
            Using frm As New frm_Pub_LIST_SELECT_SORTBY
            frm.SetData(Me.GetDatatable_REDOSLIJED)
            frm.ShowDialog()

            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' If the picker returns OK without a selected row, the resulting exception is
                ' caught and logged and the sort stays as it was.
                CurObj.SortBy_Index = CInt(frm.sel_SortByRow.Cells("SortIndex").Value)
                Call Me.Apply_SortByCurrentIndex()
            End If
            End Using
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671204" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Apply_SortByCurrentIndex()
        Try
            ' An index other than 1, 2 or 3 changes nothing: the view's Sort, the stored
            ' description and the label keep their previous values.
            Select Case CurObj.SortBy_Index
                Case 1
                    CurObj.Lista_DView.Sort = "ar_naziv"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                    lbl_sort_by.Text = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    ' DataView sort expressions are ascending by default; this orders by group
                    ' first and by article name within each group.
                    CurObj.Lista_DView.Sort = "ga_name, ar_naziv"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                    lbl_sort_by.Text = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                Case 3
                    ' Ascending by difference, so the most negative differences come first.
                    CurObj.Lista_DView.Sort = "razlika"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_RAZLIKA
                    lbl_sort_by.Text = str_REDOSLIJED & " " & str_SortBy_RAZLIKA
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671205" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'ULTRA GRID
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_description)
            Call SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_sort_by)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_nr)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_stat_1)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_total_razlika)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            'BILO KOJI PROGRAM VIEW NEMA SMISLA AKO SE NE GLEDA ICS PROGRAM VIEW
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lab_F_options.Visible = True
            Else
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True


                Me.lab_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671206" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try

            Dim tmpNr_Buttons As Integer
            tmpNr_Buttons = 4

            Dim tmpRaspolozivaVisina As Integer
            tmpRaspolozivaVisina = Me.Panel_Buttons_UpDown.Height

            Dim tmpVisinaButtona As Integer
            ' Splits the panel height among four buttons after subtracting three gaps, e.g. height
            ' 400 and gap 10 gives (400 - 30) / 4 = 92.5, which CInt rounds to even as 92.
            tmpVisinaButtona = CInt((tmpRaspolozivaVisina - (tmpNr_Buttons - 1) * var_RazmakIzmedjuBotuna) / tmpNr_Buttons)

            Me.UltraButton_page_up.Height = tmpVisinaButtona
            Me.UltraButton_up.Height = tmpVisinaButtona
            Me.UltraButton_down.Height = tmpVisinaButtona
            Me.UltraButton_page_down.Height = tmpVisinaButtona

            ' Buttons are stacked from the top at multiples of height plus gap; with the example
            ' above the tops are 0, 102, 204 and 306.
            Me.UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(UltraButton_up.Location.X, tmpVisinaButtona + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * tmpVisinaButtona) + (2 * var_RazmakIzmedjuBotuna))
            Me.UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * tmpVisinaButtona) + (3 * var_RazmakIzmedjuBotuna))
            ' The last button is stretched to the panel bottom to absorb rounding, e.g. 400 - 306
            ' = 94 instead of 92.
            Me.UltraButton_page_down.Height = tmpRaspolozivaVisina - UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671207" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Keeps the selection in step with the active row; if there is no active row, the
            ' exception is logged.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671208" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' All columns are first passed to mod_ultra_grid_SetAllColumns_Unvisible_NoEdit, then
            ' the nine named columns are configured, with the last argument giving their order 0
            ' to 8.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            ' Two header lines give room for the headers that are built from two strings joined by
            ' vbNewLine.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", CStr(130), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKALA, "", CStr(80), Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_cijena_vpc", str_GridHeader_VPC_CIJENA, "N2", CStr(70), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", CStr(70), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_MPC_CIJENA, "N2", CStr(80), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            ' Quantity uses N4 (four decimals) while the money columns use N2.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "sklad_kol", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N4", CStr(80), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "sklad_MPC_total", str_GridHeader_FIN_STANJE_PO_MPC_1 & vbNewLine & str_GridHeader_FIN_STANJE_PO_MPC_2, "N2", CStr(90), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "kartica_saldo", str_GridHeader_SALDO_KARTICE_ARTIKALA_1 & vbNewLine & str_GridHeader_SALDO_KARTICE_ARTIKALA_2, "N2", CStr(90), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "razlika", str_GridHeader_RAZLIKA, "N2", CStr(80), Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)


            ' Each time the layout initializes, the sort goes back to article name, whatever
            ' SortBy_Index held before.
            Me.CurObj.SortBy_Index = 1
            Call Me.Apply_SortByCurrentIndex()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671209" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'UPDOWN
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click, UltraButton_page_down.Click, UltraButton_down.Click
        Try
            ' One handler serves all four navigation buttons; the button's Name is the only thing
            ' passed to tell them apart, so renaming a button changes what is passed.
            With CType(sender, Infragistics.Win.Misc.UltraButton)
                Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, .Name)
            End With
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671210" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'BOTTON FORM
    Private Sub UltraButton_Redoslijed_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            Call StartOption_REDOSLIJED()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671211" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            ' Same effect as pressing Escape.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("40671212" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
