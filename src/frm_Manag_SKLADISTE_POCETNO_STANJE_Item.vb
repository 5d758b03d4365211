''' <summary>
''' Shows a prepared cls_man_SKLADISTE_POCETNO_STANJE_Item in a grid with its totals and, once the
''' user confirms, writes rows derived from that object into the destination database. The caller
''' constructs the form, assigns Current_DB_Settings_DEST and then calls SetData. SetData stores the
''' object in CurrentObj, binds its DataView to the grid and applies the first sort. Every sort goes
''' through Apply_SortByCurrentIndex, which reorders that shared DataView, recolours rows by status
''' and quantity, and selects the first row. F-keys and touch buttons lead into the same StartOption
''' routines, and each handler logs exceptions with its own numeric code instead of rethrowing them.
''' </summary>
Public Class frm_Manag_SKLADISTE_POCETNO_STANJE_Item

    ''' <summary>
    ''' Only SetData assigns this field. The sorting, colouring and creation code reads it without a
    ''' null check, so SetData must run before any F-key or button is used.
    ''' </summary>
    Private CurrentObj As cls_man_SKLADISTE_POCETNO_STANJE_Item


    Public Current_DB_Settings_ORIG As cls_settings_dbase
    ''' <summary>
    ''' The caller must assign this before creation starts, because
    ''' StartOption_KREIRANJE_POCETNOG_STANJA opens the destination database from it and reads its
    ''' business year.
    ''' </summary>
    Public Current_DB_Settings_DEST As cls_settings_dbase


    ''' <summary>
    ''' Controls are styled before their text is assigned. The border is a fixed single border when
    ''' the toolbar option is on and no border otherwise. An exception here is only logged, so the
    ''' caller still gets a form, possibly only partly set up.
    ''' </summary>
    Public Sub New()
        Try

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            Call Display_GUI()

            Call SetAllStaticStrings()

            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008900" & vbNewLine & ex.ToString)
        End Try
    End Sub


#Region "FORM EVENTS"

    ''' <summary>
    ''' These shortcuts mirror the touch buttons. F2 and F5 call the same routines as the sort and
    ''' creation buttons, F10 and F11 open the shared calculator and calendar forms modally, and
    ''' Escape cancels.
    ''' </summary>
    Private Sub frm_sklad_predh_godina_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    '  REDOSLIJED
                    Call StartOption_REDOSLIJED()


                Case Keys.F5
                    '  F5 = KREIRANJE POCETNOG STANJA
                    Call StartOption_KREIRANJE_POCETNOG_STANJA()

                Case Keys.F10
                    '  F10 = CALCULATOR
                    memFrm_Calculator.ShowDialog()

                Case Keys.F11
                    '  F11 = CALENDAR
                    memFrm_Calendar.ShowDialog()

                ' On a form shown with ShowDialog, setting DialogResult closes it and returns
                ' Cancel to the caller. Any other key falls through without effect.
                Case Keys.Escape
                    '  ESC = BACK
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008902" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "GUI"

    ''' <summary>
    ''' Fills captions from shared string variables. The window title and lbl_main use the same
    ''' string. Both button captions come from their own button strings, not from the F-key legend
    ''' in lab_F_options.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frmPreg_stanjeSklad_Prebacivanje_LblMain

            lbl_main.Text = frmPreg_stanjeSklad_Prebacivanje_LblMain

            lbl_description.Text = frmPreg_stanjeSklad_Prebacivanje_LblDescriptin


            lbl_stat_01.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_01
            lbl_stat_02.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_02
            lbl_stat_03.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_03
            lbl_stat_04.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_04
            lbl_stat_05.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_05
            lbl_stat_06.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_06
            lbl_stat_07.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_07
            lbl_stat_08.Text = frmPreg_stanjeSklad_Prebacivanje_LblStat_08

            lab_F_options.Text = frmPreg_stanjeSklad_Prebacivanje_Fopt

            UltraButton_KreiranjePocetnogStanja.Text = str_Btn_KREIRANJE_POCETNOG_STANJA
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008903" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' This is the entry point after construction. It binds the object's DataView to the grid, so
    ''' sorting that view later reorders the grid without rebinding.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_man_SKLADISTE_POCETNO_STANJE_Item)
        Try
            CurrentObj = InObj

            lbl_db_source.Text = CurrentObj.Database_name_Source
            lbl_db_destination.Text = CurrentObj.Database_name_Destination

            UltraGrid_Main.DataSource = CurrentObj.DView_STANJE_SKLADISTA

            ' Totals show at least one integer digit, group separators and two decimals. For
            ' example, 1234567.5 shows as 1,234,567.50 in a culture that groups with commas, and 0
            ' shows as 0.00.
            lbl_total_ukupno.Text = CurrentObj.Total_Stanje_MPC.ToString("####,##0.00")
            lbl_total_za_prebacivanje.Text = CurrentObj.Total_Stanje_MPC_PREBACIVANJE.ToString("####,##0.00")
            lbl_total_greska.Text = CurrentObj.Total_Stanje_MPC_GRESKA.ToString("####,##0.00")

            ' The error amount and error count turn red only when they are non-zero. At zero they
            ' stay white.
            If CurrentObj.Total_Stanje_MPC_GRESKA = 0 Then
                lbl_total_greska.ForeColor = Color.White
            Else
                lbl_total_greska.ForeColor = Color.Red
            End If


            lbl_total_nr_greska.Text = CurrentObj.Total_Count_GRESKA.ToString
            lbl_total_nr_nula.Text = CurrentObj.Total_Count_NULA.ToString
            lbl_total_nr_prebacivanje.Text = CurrentObj.Total_Count_PREBACIVANJE.ToString

            If CurrentObj.Total_Count_GRESKA = 0 Then
                lbl_total_nr_greska.ForeColor = Color.White
            Else
                lbl_total_nr_greska.ForeColor = Color.Red
            End If

            ' Every SetData call resets the sort to option 1 (ar_naziv), whatever index the object
            ' arrived with. Apply_SortByCurrentIndex then also colours the rows and selects the
            ' first one.
            InObj.SortBy_Index = 1
            Call Apply_SortByCurrentIndex()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008904" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the skin styles to every label, the grid and every button, then shows one of two
    ''' control sets depending on the program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '  Labels
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_description)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_01)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_02)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_03)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_04)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_05)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_06)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_07)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_stat_08)

            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_total_nr_greska)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_total_nr_nula)
            Call SET_GUI_FORMS_LABEL_STATIC2(lbl_total_nr_prebacivanje)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_db_source)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_db_destination)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_greska)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_ukupno)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_total_za_prebacivanje)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)
            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)


            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_KreiranjePocetnogStanja)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)


            ' On the PC program type, the navigation panel and bottom buttons are hidden, the grid
            ' fills the form and only the F-key legend stays, so keyboard shortcuts are the only
            ' way to act. Every other type shows the buttons and hides the legend. The Else branch
            ' leaves both panels at their designer visibility.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False
                UltraGrid_Main.Dock = DockStyle.Fill

                UltraButton_Redoslijed.Visible = False
                UltraButton_KreiranjePocetnogStanja.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_Cancel.Visible = False
                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options.Visible = True
            Else
                UltraButton_Redoslijed.Visible = True
                UltraButton_KreiranjePocetnogStanja.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_Cancel.Visible = True
                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lab_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008905" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height into four stacked buttons of equal height, separated by gaps of
    ''' var_RazmakIzmedjuBotuna.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try

            '  4 gumba -> Slidintg window (ili 4)
            '3 gumba -> screen

            '  UltraButton_page_up
            '  UltraButton_page_down

            Dim brojGumbiX4 As Integer = 4

            Dim TotalHeight As Integer = Panel_Buttons_UpDown.Height
            ' Button height is the panel height minus three gaps, divided by four and rounded by
            ' CInt to the nearest integer (ties go to even). Example: a 400-pixel panel with a gap
            ' of 5 gives (400 - 15) / 4 = 96.25, so 96, and the tops are 0, 101, 202 and 303.
            Dim ButtonHeight As Integer = CInt((TotalHeight - ((brojGumbiX4 - 1) * var_RazmakIzmedjuBotuna)) / brojGumbiX4)


            UltraButton_page_up.Height = ButtonHeight
            UltraButton_up.Height = ButtonHeight

            UltraButton_down.Height = ButtonHeight
            UltraButton_page_down.Height = ButtonHeight

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, ButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * ButtonHeight) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * ButtonHeight) + (3 * var_RazmakIzmedjuBotuna))

            ' The last button is stretched to the panel bottom, so CInt rounding never leaves a
            ' gap. In the example above it becomes 97 high instead of 96.
            UltraButton_page_down.Height = TotalHeight - UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008906" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the option list for the sort picker. The SortIndex values 1 to 5 must match the Case
    ''' values in Apply_SortByCurrentIndex, because an index with no Case there leaves the current
    ''' order unchanged. If adding a row fails, the error is logged and the partly filled table is
    ''' returned.
    ''' </summary>
    Public Function CreateSortBy_Datatable() As DataTable
        Dim dt As New DataTable
        Try
            dt.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            dt.Columns.Add("SortByName", Type.GetType("System.String"))

            dt.Rows.Add(New Object() {1, str_SortBy_NAZIV_ARTIKLA})
            dt.Rows.Add(New Object() {2, str_SortBy_SIFRA})
            dt.Rows.Add(New Object() {3, str_SortBy_GRUPA_ARTIKLA})
            dt.Rows.Add(New Object() {4, str_SortBy_STANJE_NA_SKLADISTU})
            dt.Rows.Add(New Object() {5, str_SortBy_STATUS})

            Return dt
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008907" & vbNewLine & ex.ToString)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Reorders the DataView the grid is bound to, then refreshes row colours, the caption and the
    ''' selection, in that order.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try
            Select Case CurrentObj.SortBy_Index

                Case 1
                    CurrentObj.DView_STANJE_SKLADISTA.Sort = "ar_naziv"
                    CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA

                Case 2
                    CurrentObj.DView_STANJE_SKLADISTA.Sort = "ar_sifra"
                    CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA_ARTIKLA

                Case 3
                    ' Except for the sorts by name and by code, each option adds ar_naziv as a
                    ' second key. Rows with the same group, quantity or status therefore fall back
                    ' to alphabetical order.
                    CurrentObj.DView_STANJE_SKLADISTA.Sort = "ga_name, ar_naziv"
                    CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA

                Case 4
                    CurrentObj.DView_STANJE_SKLADISTA.Sort = "kol_stanje, ar_naziv"
                    CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_STANJE_NA_SKLADISTU

                Case 5
                    ' Sorts by the SOURCE_DEST_OK text, so rows with the same status end up next
                    ' to each other.
                    CurrentObj.DView_STANJE_SKLADISTA.Sort = "SOURCE_DEST_OK, ar_naziv"
                    CurrentObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_STATUS

            End Select

            ' Colours are set on the grid rows, not in the DataView, so they are recomputed here
            ' after each reorder.
            Call UltraGrid_Main_ReDisplay_RowsColor_BasedOnValues()

            ' For example, with the name sort and 120 rows, the caption shows the sort
            ' description, six spaces, the item-count label, a space and 120.
            UltraGrid_Main.Text = CurrentObj.SortBy_Description & "      " & str_PT_BROJ_STAVKI_U_LISTI & " " & UltraGrid_Main.Rows.Count

            '  Select First ROW
            Call mod_ultra_grid_SelectRow_First(UltraGrid_Main)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008908" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#Region "GRID FUNCTIONS"

    ''' <summary>
    ''' Makes the activated row the selected one and takes the selection look from it. The row's
    ''' status foreground colour becomes the selection background with black text on top, so the
    ''' highlighted row still shows its status. This changes the shared Override appearance, so the
    ''' last activated row sets the colour for every selected row.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True

            '  Selected Row
            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackColor = UltraGrid_Main.ActiveRow.Appearance.ForeColor
            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008909" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' This helper runs before the per-column calls below. Each of those calls sets the
            ' header text, format, width and alignments for one column, plus a final index that
            ' runs from 0 to 13 in the order listed.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)


            UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Two header lines are needed because many headers join two strings with vbNewLine.
            UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2


            UltraGrid_Main.DisplayLayout.Override.SelectedRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

            UltraGrid_Main.DisplayLayout.CaptionAppearance.FontData.SizeInPoints = 13
            UltraGrid_Main.DisplayLayout.CaptionAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9
            UltraGrid_Main.DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False


            '   Grid ( 1 992 = Frm Width )
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "SOURCE_DEST_OK", str_GridHeader_STATUS, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The widths in these fourteen calls add up to 1184.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "ga_name", str_GridHeader_GRUPA_ARTIKLA_1 & vbNewLine & str_GridHeader_GRUPA_ARTIKLA_2, "", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "gpdv_name", str_GridHeader_PDV_GRUPA, "", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            ' Prices and financial totals use the .NET format N2 (two decimals) and quantities use
            ' N3 (three decimals). Every numeric column is right-aligned in both header and cell.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pros_nab_vpc", str_GridHeader_PROS_NAB_VPC_1 & vbNewLine & str_GridHeader_PROS_NAB_VPC_2, "N2", 74, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "vpc", str_GridHeader_CIJENA & vbNewLine & str_GridHeader_VPC, "N2", 76, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "mpc", str_GridHeader_CIJENA & vbNewLine & str_GridHeader_MPC, "N2", 76, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_ulaz", str_GridHeader_ULAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_ULAZNA_KOLICINA_2, "N3", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_izlaz", str_GridHeader_IZLAZNA_KOLICINA_1 & vbNewLine & str_GridHeader_IZLAZNA_KOLICINA_2, "N3", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 10)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "kol_stanje", str_GridHeader_STANJE_NA_SKLADISTU_1 & vbNewLine & str_GridHeader_STANJE_NA_SKLADISTU_2, "N3", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 11)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "stanje_VPC", str_GridHeader_FIN_STANJE_PO_VPC_1 & vbNewLine & str_GridHeader_FIN_STANJE_PO_VPC_2, "N2", 84, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 12)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "stanje_MPC", str_GridHeader_FIN_STANJE_PO_MPC_1 & vbNewLine & str_GridHeader_FIN_STANJE_PO_MPC_2, "N2", 84, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 13)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008910" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Colours each grid row by its status and quantity. Rows whose status equals str_OK get one of
    ''' three colours by the sign of kol_stanje: Form_ForeColor_Static2 when negative,
    ''' Form_ForeColor_Static at zero, and the OK grid colour when positive. Rows marked str_GRESKA
    ''' get the error colour, and any other status text keeps whatever colour the row already had.
    ''' </summary>
    Public Sub UltraGrid_Main_ReDisplay_RowsColor_BasedOnValues()
        Try
            Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
            Dim SourceDestStatus As String
            Dim KOL_Stanje As Double

            For Each row In UltraGrid_Main.Rows

                SourceDestStatus = mod_convert_data_DB_To_APP_Get_TEXT(row.Cells("SOURCE_DEST_OK").Value)
                ' Cell values go through the conversion helpers, so the comparisons below work on
                ' plain text and a Double rather than raw database values.
                KOL_Stanje = CDbl(mod_convert_data_DB_To_APP_Get_DOUBLE(row.Cells("kol_stanje").Value))

                If SourceDestStatus = str_OK Then

                    If KOL_Stanje < 0 Then
                        row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static2 '  RED
                    ElseIf KOL_Stanje = 0 Then
                        row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Static
                    Else
                        row.Appearance.ForeColor = ObjSkin_FORMS.Frm_Sel_GridView_Row_OK_ForeColor
                    End If

                ElseIf SourceDestStatus = str_GRESKA Then

                    '   Danger Outline
                    row.Appearance.ForeColor = ObjSkin_FORMS.Form_ForeColor_Error

                End If

            Next

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008911" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "BUTTONS"

    ''' <summary>
    ''' All four navigation buttons share this handler and pass their own Name to the helper, so
    ''' renaming one in the designer changes the value the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            Dim objButton As Infragistics.Win.Misc.UltraButton
            objButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, objButton.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008912" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the control's Name string. A renamed button still raises Click but matches no
    ''' Case and does nothing.
    ''' </summary>
    Private Sub UltraButton_All_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click, UltraButton_KreiranjePocetnogStanja.Click, UltraButton_Redoslijed.Click
        Try
            '  1) Find sender object
            Dim SenderObjBut As Infragistics.Win.Misc.UltraButton
            SenderObjBut = CType(sender, Infragistics.Win.Misc.UltraButton)
            Select Case SenderObjBut.Name

                Case "UltraButton_KreiranjePocetnogStanja"
                    Call StartOption_KREIRANJE_POCETNOG_STANJA()

                Case "UltraButton_Redoslijed"
                    Call StartOption_REDOSLIJED()

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008913" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "PROCESS"

    ''' <summary>
    ''' Writes the new table to the destination database after one or two confirmations. The steps
    ''' are: ask the user, build a table from CurrentObj, stop with an error if it has no rows, read
    ''' what the destination already holds, ask again if it holds any rows, write the new list, run
    ''' the conversion for business year 2023, then close with OK.
    ''' </summary>
    Public Sub StartOption_KREIRANJE_POCETNOG_STANJA()
        Try
            Dim myFrmMessageBox As New frm_Pub_MESSAGEBOX(frmPreg_stanjeSklad_Prebacivanje_MsgBox_Ask_KreiranjePocStanja, Enum_MessageBox.MSG_QUESTION)
            myFrmMessageBox.ShowDialog()

            ' Any answer other than OK, including closing the box, stops the routine before
            ' anything is built or written.
            If myFrmMessageBox.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            '  1) Convert To DT
            Dim PocStanje_DTable As DataTable

            Dim PocStanje_DataBase As cls_db_DATABASE
            Dim PocStanje_PostojeceStanje As cls_sklad_POCETNO_STANJE_List
            Dim nPostojeceArt As Integer

            PocStanje_DTable = mod_object_to_object_Get_POCETNO_STANJE_From_STANJE_SKLADISTA_MANUAL(CurrentObj)

            ' Nothing is written when the built table is empty. The user sees an error and the
            ' form stays open.
            If PocStanje_DTable.Rows.Count = 0 Then
                Dim myFrmMessageBox1 As New frm_Pub_MESSAGEBOX(frmPreg_stanjeSklad_Prebacivanje_MsgBox_Error_NoStavka, Enum_MessageBox.MSG_ERROR)
                myFrmMessageBox1.ShowDialog()
                Exit Sub
            End If


            '  2) Provjeri is postoji prethodno
            PocStanje_DataBase = New cls_db_DATABASE(Current_DB_Settings_DEST)
            ' The same database object is used for this read and for the later update, and both
            ' run against Current_DB_Settings_DEST.
            PocStanje_PostojeceStanje = PocStanje_DataBase.DBase_Skladiste_Get_POCETNO_STANJE()

            nPostojeceArt = PocStanje_PostojeceStanje.ArtikliDTable.Rows.Count


            ' Existing rows only trigger a second question. If the user answers OK, the update
            ' still runs with the new list.
            If nPostojeceArt <> 0 Then
                Dim myFrmMessageBox2 As New frm_Pub_MESSAGEBOX(frmPreg_stanjeSklad_Prebacivanje_MsgBox_Info_PocStanjeExists, Enum_MessageBox.MSG_QUESTION)
                myFrmMessageBox2.ShowDialog()
                If myFrmMessageBox2.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            Dim PocStanje_Selected As cls_sklad_POCETNO_STANJE_List
            PocStanje_Selected = New cls_sklad_POCETNO_STANJE_List

            PocStanje_Selected.ArtikliDTable = PocStanje_DTable
            ' Both properties of the new list are filled from the same table before it is passed
            ' to the update.
            PocStanje_Selected.ArtikliDView = PocStanje_Selected.ArtikliDTable.DefaultView

            '  Update
            PocStanje_DataBase.DBase_Skladiste_Update_POCETNO_STANJE(PocStanje_Selected)


            '  Prebacivanje EURO za 2023
            If Current_DB_Settings_DEST.CurrentBussinessYear = 2023 Then
                ' The conversion runs only when the destination business year is exactly 2023, and
                ' only after the update has returned without an exception.
                Call mod_KONVERZIJA_EURO_Start_Conversion_POCETNO_STANJE()
            End If


            ' OK is set last, so the caller receives OK only when every step above finished
            ' without throwing.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' On failure, the error is logged and its message is shown. DialogResult is not set,
            ' so the form stays open and F5 can be pressed again.
            Call mod_log_ErrorFileWrite("63008914" & vbNewLine & ex.ToString)

            Dim myFrmMessageBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            myFrmMessageBox.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Shows the sort picker filled from CreateSortBy_Datatable and applies the chosen SortIndex.
    ''' The Using block disposes the picker on every path, including the early Exit Sub when the
    ''' picker is not closed with OK.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            '  1) Open Select Sort List...
            Using frm As New frm_Pub_LIST_SELECT_SORTBY
            frm.SetData(CreateSortBy_Datatable())
            frm.ShowDialog()

            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
            '  2) Get Selected Index
            CurrentObj.SortBy_Index = CInt(frm.sel_SortByRow.Cells("SortIndex").Value)

            '  3) Apply Selected Index
            Call Apply_SortByCurrentIndex()
            End Using

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("63008915" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region


End Class
