' Controls how the article list grid looks. When a row becomes active it is selected, the
' grid-wide selected-row colours switch between an error palette and a normal palette based on the
' row's active flag, and the displayed selection is refreshed. InitializeLayout calls a shared
' column helper and then sets header, format, width, alignment and position for nineteen named
' columns, and shows the row count in the caption. Four public view routines each hide every
' column in band 0 and then reveal and size a different subset, changing only visibility and width
' and never column order. Each routine catches any exception and writes its own numeric code plus
' the exception text to the error log instead of raising it.
Imports System.Drawing.Drawing2D
Imports ZXing
Imports System.Security.AccessControl
Imports System.Management
Imports System.ServiceProcess


Partial Public Class frm_Osnovno_ARTIKLI_List
    Inherits System.Windows.Forms.Form


    '   #############################################################################
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        ' An exception here, for example when ActiveRow is Nothing or the row has no
        ' "ar_is_active" cell, is logged under this handler's code and the later steps are
        ' skipped.
        Try
            ' Selecting the activated row makes SelectedRowAppearance apply to it. The colours set
            ' below belong to the layout-wide Override, so they affect every selected row, not
            ' only this one.
            UltraGrid_Main.ActiveRow.Selected = True

            ' The database value is converted to Boolean first. A row whose ar_is_active is false
            ' gets the error palette, and any other value gets the normal palette.
            If mod_convert_data_DB_To_APP_Get_BOOLEAN(UltraGrid_Main.ActiveRow.Cells("ar_is_active").Value) = False Then

                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_ForeColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_BackColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRowError_BackColor2

            Else
                ' Both branches assign all three colours, so error colours set for an earlier
                ' inactive row are replaced as soon as an active row is activated.
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_ForeColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor
                UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor2 = ObjSkin_FORMS.Frm_Sel_GridView_SelRow_BackColor2

            End If

            ' This runs only after the colour update succeeds. An exception in the steps above
            ' skips the refresh.
            Call RedisplayCurrentSelectedArticles()

        Catch ex As Exception
            ' The numeric prefix tells this handler's log entries apart from those of the other
            ' routines in this form.
            mod_log_ErrorFileWrite("4340210024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '   #############################################################################
    '   -----------------------------------------------------------------------------
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            '   FORMAT COLUMNS
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)

            ' The band caption row is hidden and the column header row is kept.
            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' The arguments are: column key, header text, format string, width, two horizontal
            ' alignments, and a position. The positions run from 0 to 18 in call order, which
            ' fixes the column order that the view routines later leave unchanged.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA_SHORT, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_kpd_sifra", str_GridHeader_KPD, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_barcode", str_GridHeader_BAR_CODE, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_description", str_GridHeader_OPIS, "", 170, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "syak_name", str_GridHeader_KATEGORIJA_SHORT, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA, "", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            ' Price and quantity columns pass "N2" as the format string. Text and code columns
            ' pass an empty string.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_vpc", str_GridHeader_VPC, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_1", str_GridHeader_MPC_1, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_2", str_GridHeader_MPC_2, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_cijena_mpc_3", str_GridHeader_MPC_3, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)

            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_povratna_naknada", str_GridHeader_P_NAK, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_min_kol", str_GridHeader_MIN_KOL, "N2", 60, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 14)

            ' Colour and size indexes get a narrow 30-pixel column.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_color_index", str_GridHeader_BOJA, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 15)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_size_index", str_GridHeader_VEL, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 16)

            ' The text column ar_is_active_str is the one set up for display. The Boolean
            ' ar_is_active read in AfterRowActivate is not configured here.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_is_active_str", str_GridHeader_AKT, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 17)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_kalo", str_GridHeader_KALO, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 18)

            ' The caption is the grid label, a space, and the row count at the time layout runs.
            ' For example, 250 rows give the label followed by " 250". Nothing in this file
            ' updates it later.
            UltraGrid_Main.Text = frm_admin_listSmall_gridCaption_ARTIKLI & " " & UltraGrid_Main.Rows.Count.ToString

        Catch ex As Exception
            mod_log_ErrorFileWrite("4340210025" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '   #############################################################################
    Public Sub UltraGrid_Main_SETVIEW_1()
        ' View 1 shows ten columns for general article data with the wholesale price and the first
        ' retail price. An indexer with an unknown key throws, which jumps to the catch and leaves
        ' the remaining columns in whatever state they had reached.
        Try
            ' Make all columns are not visible
            Dim int_columns_count As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim i As Integer
            ' Every column is hidden by index first, so columns revealed by a previously applied
            ' view do not carry over. With zero columns the loop body does not run.
            For i = 0 To int_columns_count - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next
            ' Make selected column visible
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Hidden = False

            ' These widths override the ones from InitializeLayout. For example, ar_naziv goes
            ' from 170 to 180 and syak_name from 40 to 70.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 180
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Width = 40

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Width = 70
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 80
            ' ar_is_active_str becomes 40 wide. SETVIEW_4 shows this column but does not set its
            ' width, so it stays 40 there if view 1 ran earlier.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Width = 40

        Catch ex As Exception
            mod_log_ErrorFileWrite("4340216543" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '   #############################################################################
    Public Sub UltraGrid_Main_SETVIEW_2()
        ' View 2 shows nine columns: the identifying codes, the barcode, the name, the wholesale
        ' price, the tax group and all three retail price levels.
        Try
            ' Make all columns are not visible
            Dim int_columns_count As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim i As Integer
            For i = 0 To int_columns_count - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next
            ' Make selected column visible
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False

            ' Unit, category, group and active flag remain hidden in this view.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_2").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_3").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kpd_sifra").Width = 50
            ' Widths match those passed in InitializeLayout for these columns, except
            ' ar_cijena_vpc and ar_kpd_sifra, which are set to the same values they already had.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_barcode").Width = 100
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 170

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_vpc").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_2").Width = 90
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_3").Width = 90

        Catch ex As Exception
            ' This log code is longer than the others, so searches by code must not assume a fixed
            ' length.
            mod_log_ErrorFileWrite("43402176435" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '   #############################################################################
    Public Sub UltraGrid_Main_SETVIEW_3()
        ' View 3 is a five-column view: code, name, first retail price, return fee and minimum
        ' quantity.
        Try
            ' Make all columns are not visible
            Dim int_columns_count As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim i As Integer
            For i = 0 To int_columns_count - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next
            ' Make selected column visible
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_povratna_naknada").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 170

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 80
            ' Return fee and minimum quantity are narrowed from 60 to 50, and ar_cijena_mpc_1 goes
            ' from 90 to 80.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_povratna_naknada").Width = 50
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_min_kol").Width = 50

        Catch ex As Exception
            ' On failure only the log entry is written. Columns hidden by the loop stay hidden.
            mod_log_ErrorFileWrite("43402135565" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '   #############################################################################
    Public Sub UltraGrid_Main_SETVIEW_4()
        ' View 4 shows eleven columns, adding colour, size, active flag and ar_kalo to the basic
        ' article data.
        Try
            ' Make all columns are not visible
            Dim int_columns_count As Integer = UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count
            Dim i As Integer
            For i = 0 To int_columns_count - 1
                UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next
            ' Make selected column visible
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Hidden = False

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_color_index").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_size_index").Hidden = False
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_is_active_str").Hidden = False
            ' ar_kalo is revealed here, and it is the only view that shows it.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kalo").Hidden = False

            ' Ten widths are set for eleven visible columns. ar_is_active_str keeps its current
            ' width: 30 from InitializeLayout, or 40 if SETVIEW_1 ran before.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_sifra").Width = 50
            ' The name gets the widest setting of any view (210), because fewer price columns are
            ' shown.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_naziv").Width = 210
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_jmj").Width = 40

            UltraGrid_Main.DisplayLayout.Bands(0).Columns("syak_name").Width = 60
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ga_name").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_cijena_mpc_1").Width = 80
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("gpdv_name").Width = 80
            ' The colour index is set to 35, slightly wider than the 30 it received in
            ' InitializeLayout.
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_color_index").Width = 35
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_size_index").Width = 30
            UltraGrid_Main.DisplayLayout.Bands(0).Columns("ar_kalo").Width = 30

        Catch ex As Exception
            ' As in the other views, an exception is logged and the grid keeps whatever visibility
            ' and widths were applied before the failing line.
            mod_log_ErrorFileWrite("4340232423" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '   #############################################################################

End Class
