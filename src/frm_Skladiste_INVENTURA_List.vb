''' <summary>
''' Shows a list of inventura documents in a grid, with found-quantity and difference totals below
''' it, and opens actions on the row the user has selected. A caller creates the form, which styles
''' itself in the constructor and sets its texts on Load, then calls SetData to fill CurObj and bind
''' the grid before the user can act. Function keys and the on-screen buttons lead to the same
''' StartOption methods, so both paths behave the same. ISPRAVAK closes the form with DialogResult
''' Retry when the database call succeeds, and Cancel or Escape closes it with Cancel. The print,
''' PDF, Excel and email paths all take their data from CurObj.
''' </summary>
Public Class frm_Skladiste_INVENTURA_List

    '************************************************************************************************************
    'DESCRIPTION: FORM - FORMA - Sclad INVENTURA List -  Ispis liste
    '************************************************************************************************************

#Region "CLASS VARIABLES DEFINITION"

    ''' <summary>
    ''' Set only by SetData. It supplies the grid's DataView, the period shown in the label and the
    ''' totals. The print, PDF, Excel and email paths read it without a null check, so before
    ''' SetData runs they fail inside their Try blocks and the error is only logged or shown.
    ''' </summary>
    Public CurObj As cls_sklad_INVENTURA_List

#End Region

#Region "INIT AND LOAD"

    Public Sub New()
        Try


            ' This call is required by the Windows Form Designer.
            Call InitializeComponent()

            ' Must follow InitializeComponent, because Display_GUI styles and hides controls that
            ' the designer call creates.
            Call Display_GUI()

            'ADD ANY INITIALIZATION AFTER THE InitializeComponent() call.

            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' Errors are logged with this numeric code and not rethrown, so the caller still gets
            ' a form even if styling failed partway.
            Call mod_log_ErrorFileWrite("10565000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_skladiste_inventura_list_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Texts are set on Load rather than in the constructor, so the static strings are read
            ' when the form is first shown.
            Call SetAllStaticStrings()
            ' Painting is suspended while DoEvents drains pending messages and the first row is
            ' activated. Activating it raises AfterRowActivate, which selects the row, so F6, F7
            ' or Enter pressed at once acts on a real row whenever SetData has already bound data.
            Me.UltraGrid_Main.BeginUpdate()
            Call System.Windows.Forms.Application.DoEvents()
            Me.UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstRowInGrid)
            Me.UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each key maps to the same action as a button: F6 to ISPRAVAK, F7 to TISAK, Enter to DETALJI
    ''' and Escape to Cancel. Any other key is ignored.
    ''' </summary>
    Private Sub frm_skladiste_inventura_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F6 Then
                Call StartOption_INVENTURA_ISPRAVAK()
            ElseIf e.KeyCode = Keys.F7 Then
                Call StartOption_TISAK()
            ElseIf e.KeyCode = Keys.Enter Then
                Call StartOption_INVENTURA_DETALJI()
            ElseIf e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                ' Cancel to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565002" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "MESSAGES SET"

    Sub SetAllStaticStrings()
        Try
            ' The window caption and the headline label share one string.
            Me.Text = frm_inventura_List_LblMain

            lbl_main.Text = frm_inventura_List_LblMain

            UltraButton_Ispravak.Text = str_Btn_ISPRAVAK_INVENTURE
            UltraButton_Detalji.Text = str_Btn_DETALJI_INVENTURE
            UltraButton_Tisak.Text = str_Btn_ISPIS

            gbox_zateceno_total.Text = frm_inventura_Gbox_Total_Zateceno
            gbox_razlika_total.Text = frm_inventura_Gbox_Total_Razlika

            ' Several static labels deliberately share one caption, because each total row repeats
            ' the same column meaning (OSNOVICA, PDV, UKUPNO, POV_NAK) in both group boxes.
            lbl_Stat_01.Text = str_PT_OSNOVICA
            lbl_Stat_02.Text = str_PT_OSNOVICA
            lbl_Stat_03.Text = str_PT_OSNOVICA
            lbl_Stat_04.Text = str_PT_OSNOVICA
            lbl_Stat_06.Text = str_PT_PDV
            lbl_Stat_07.Text = str_PT_PDV
            lbl_Stat_08.Text = str_PT_PDV
            lbl_Stat_10.Text = str_PT_UKUPNO
            lbl_Stat_11.Text = str_PT_UKUPNO
            lbl_Stat_12.Text = str_PT_UKUPNO
            lbl_Stat_13.Text = str_PT_UK_POV_NAK
            lbl_Stat_14.Text = str_PT_UK_POV_NAK
            lbl_Stat_30.Text = str_UKUPNO_NABAVA
            lbl_Stat_31.Text = str_UKUPNO_ZADUZENJE
            lbl_Stat_32.Text = str_UKUPNO_NABAVA
            lbl_Stat_33.Text = str_UKUPNO_ZADUZENJE

            ' These two labels are only visible in the PC program type, as set in Display_GUI.
            lbl_F_opt_1.Text = frm_inventura_List_Fopt_1
            lbl_F_opt_2.Text = frm_inventura_List_Fopt_2

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565003" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "SET DATA"

    ''' <summary>
    ''' Binds the given object to the grid and fills the period label and every total label from its
    ''' properties. Call it after construction and before the user acts, because every StartOption
    ''' method depends on the bound rows or on CurObj.
    ''' </summary>
    Sub SetData(ByVal InObj As cls_sklad_INVENTURA_List)
        Try
            CurObj = InObj
            ' The sort is set on the caller's own DataView before binding, so the grid shows rows
            ' in ascending iz_datetime order. Anything else that uses the same view sees that
            ' order too.
            CurObj.Result_DView.Sort = "iz_datetime"

            Me.UltraGrid_Main.DataSource = CurObj.Result_DView

            ' The row count is read after binding, so the caption reflects the rows in the sorted
            ' view. With no rows it shows 0.
            Me.UltraGrid_Main.Text = frm_inventura_List_GridCaption_ItemNr & " " & Me.UltraGrid_Main.Rows.Count

            ' When IsAll is False, the label shows both period dates as dd.MM.yyyy joined by " -
            ' ". When it is True, the label shows a single all-documents text and the dates are
            ' not read.
            If CurObj.IsAll = False Then
                Me.lbl_period.Text = str_RAZDOBLJE & " " & _
                CurObj.StartDate.ToString("dd.MM.yyyy") & " - " & CurObj.EndDate.ToString("dd.MM.yyyy")
            Else
                Me.lbl_period.Text = str_SVI_DOKUMENTI
            End If

            ' The format "####,##0.00" always gives two decimals and at least one integer digit,
            ' so 0 shows as 0.00. Under a culture with comma grouping and a point decimal,
            ' 1234567.5 shows as 1,234,567.50, and a negative difference keeps its minus sign.
            Me.lbl_Zateceno_POVRATNA_NAKNADA.Text = CurObj.Count_Zateceno_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_Zateceno_Nabava_OSNOVICA.Text = CurObj.Count_Zateceno_Nabava_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Zateceno_Zaduzenje_OSNOVICA.Text = CurObj.Count_Zateceno_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Zateceno_Zaduzenje_PDV.Text = CurObj.Count_Zateceno_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_Zateceno_Zaduzenje_UKUPNO.Text = CurObj.Count_Zateceno_Zaduzenje_UKUPNO.ToString("####,##0.00")

            ' The property name Count_Razlika_Count_POVRATNA_NAKNADA is used exactly as CurObj
            ' exposes it.
            Me.lbl_Razlika_POVRATNA_NAKNADA.Text = CurObj.Count_Razlika_Count_POVRATNA_NAKNADA.ToString("####,##0.00")
            Me.lbl_Razlika_Nabava_OSNOVICA.Text = CurObj.Count_Razlika_Nabava_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Razlika_Nabava_PDV.Text = CurObj.Count_Razlika_Nabava_PDV.ToString("####,##0.00")
            Me.lbl_Razlika_Nabava_UKUPNO.Text = CurObj.Count_Razlika_Nabava_UKUPNO.ToString("####,##0.00")

            Me.lbl_Razlika_Zaduzenje_OSNOVICA.Text = CurObj.Count_Razlika_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Razlika_Zaduzenje_PDV.Text = CurObj.Count_Razlika_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_Razlika_Zaduzenje_UKUPNO.Text = CurObj.Count_Razlika_Zaduzenje_UKUPNO.ToString("####,##0.00")

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "GUI"

    ''' <summary>
    ''' Applies the shared skin helpers to each control, then picks a layout by program type. PC
    ''' hides both button panels, lets the grid fill the form and shows the F-key hint labels. Every
    ''' other type shows the buttons and hides the hints.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_SORTBY(lbl_period)

            Call SET_GUI_FORMS_GROUPBOX(gbox_zateceno_total)
            Call SET_GUI_FORMS_GROUPBOX(gbox_razlika_total)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_01)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_02)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_03)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_04)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_06)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_07)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_08)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_10)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_11)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_12)

            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_13)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_14)

            ' The Nabava amounts use the DESCRIPTION style, while the Zaduzenje and
            ' POVRATNA_NAKNADA amounts use the MAIN style.
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Zateceno_Nabava_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Zateceno_Zaduzenje_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Zateceno_Zaduzenje_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Zateceno_Zaduzenje_UKUPNO)

            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Razlika_Nabava_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Razlika_Nabava_PDV)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_Razlika_Nabava_UKUPNO)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Razlika_Zaduzenje_OSNOVICA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Razlika_Zaduzenje_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Razlika_Zaduzenje_UKUPNO)

            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Zateceno_POVRATNA_NAKNADA)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_Razlika_POVRATNA_NAKNADA)

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_Stat_30)
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_Stat_31)
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_Stat_32)
            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_Stat_33)

            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_opt_2)

            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Ispravak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Detalji)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' Only the PC branch sets Dock and hides the panels. The other branch leaves the
            ' grid's Dock and the panels' visibility as the designer set them, and changes only
            ' the buttons and labels.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                Me.UltraButton_Ispravak.Visible = False
                Me.UltraButton_Detalji.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lbl_F_opt_1.Visible = True
                Me.lbl_F_opt_2.Visible = True

            Else
                Me.UltraButton_Ispravak.Visible = True
                Me.UltraButton_Detalji.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True


                Me.lbl_F_opt_1.Visible = False
                Me.lbl_F_opt_2.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the panel height into four stacked buttons separated by var_RazmakIzmedjuBotuna. For
    ''' example, a height of 433 with a gap of 10 gives (433-30)/4 = 100.75, rounded to 101, so the
    ''' tops are 0, 111, 222 and 333.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try

            Dim cnt_btn As Integer = 4
            ' Despite its name, width_pan holds the panel's height, because the buttons are
            ' stacked vertically.
            Dim width_pan As Integer = Me.Panel_Buttons_UpDown.Height
            ' CInt rounds to the nearest integer, and an exact .5 rounds to the even neighbour.
            ' The computed height can therefore be slightly more or less than the exact share.
            Dim width_new_btn_height As Integer = CInt(((width_pan - ((cnt_btn - 1) * var_RazmakIzmedjuBotuna)) / cnt_btn))

            Me.UltraButton_page_up.Height = width_new_btn_height
            Me.UltraButton_up.Height = width_new_btn_height
            Me.UltraButton_down.Height = width_new_btn_height
            Me.UltraButton_page_down.Height = width_new_btn_height


            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, width_new_btn_height + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * width_new_btn_height + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * width_new_btn_height + 3 * var_RazmakIzmedjuBotuna)
            ' The last button takes whatever height remains, so its bottom edge always meets the
            ' panel's. In the 433 example it gets 433 - 333 = 100 instead of 101.
            Me.UltraButton_page_down.Height = width_pan - Me.UltraButton_page_down.Location.Y


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the four bottom buttons side by side, in the order Detalji, Ispravak, Tisak,
    ''' Cancel. That order is independent of the order in which their widths are assigned.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try

            Dim cnt_btn As Integer = 4
            Dim width_pan As Integer = Me.Panel_Bottom_Buttons.Width
            ' Example: a width of 800 with a gap of 10 gives (800-30)/4 = 192.5, and CInt rounds
            ' it to even, giving 192. The X positions are then 0, 202, 404 and 606.
            Dim width_new_btn As Integer = CInt(((width_pan - ((cnt_btn - 1) * var_RazmakIzmedjuBotuna)) / cnt_btn))

            Me.UltraButton_Ispravak.Width = width_new_btn
            Me.UltraButton_Detalji.Width = width_new_btn
            Me.UltraButton_Tisak.Width = width_new_btn
            Me.UltraButton_Cancel.Width = width_new_btn

            Me.UltraButton_Detalji.Location = New Point(0, Me.UltraButton_Detalji.Location.Y)
            Me.UltraButton_Ispravak.Location = New Point(width_new_btn + var_RazmakIzmedjuBotuna, Me.UltraButton_Ispravak.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(2 * width_new_btn + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(3 * width_new_btn + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)

            ' Cancel stretches to the panel's right edge and absorbs the rounding remainder. In
            ' the 800 example it gets 800 - 606 = 194.
            Me.UltraButton_Cancel.Width = width_pan - Me.UltraButton_Cancel.Location.X


        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565007" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "GRID"

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selecting the active row keeps the highlight on the row that the keyboard and
            ' navigation buttons move to. If ActiveRow is Nothing, the exception is only logged.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column starts hidden and read-only. Only the columns named below are shown
            ' again, so any other column in the DataView stays invisible, and each key here must
            ' match a column name in CurObj.Result_DView.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            ' The band caption is hidden while the column headers are given two lines, so each
            ' caption built with vbNewLine shows as two stacked lines.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2 '2 lines
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2 '2 lines

            ' The last argument is the display position, and the columns run from 0 to 12 in the
            ' order listed here. Changing one position means renumbering the rest to keep the
            ' order consistent.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_broj", str_GridHeader_BROJ_INVENTURE_1 & vbNewLine & _
                                                                                    str_GridHeader_BROJ_INVENTURE_2, _
                                                                                        "", 70, _
                                                                                        HAlign.Left, HAlign.Left, 0)


            ' Shows both date and time, unlike the period label, which shows dates only.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_datetime", str_GridHeader_NADNEVAK, _
                                                                                        "dd.MM.yyyy HH:mm", 120, _
                                                                                        HAlign.Left, HAlign.Left, 1)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_napomena", str_GridHeader_NAPOMENA, _
                                                                                         "", 180, _
                                                                                         HAlign.Left, HAlign.Left, 2)


            ' The amount columns use format N2, which means grouped numbers with two decimals, and
            ' are right-aligned in both header and cell.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_tot_pros_nab_vpc", str_GridHeader_UK_RAZ & vbNewLine & _
                                                      str_GridHeader_NAB_VPC, "N2", 100, _
                        HAlign.Right, HAlign.Right, 3)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_tot_pov_naknada", str_GridHeader_RAZLIKA & vbNewLine & _
                                                      str_GridHeader_POV_NAK, "N2", 80, _
                        HAlign.Right, HAlign.Right, 4)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_vpc", str_GridHeader_RAZLIKA & vbNewLine & _
                                                      str_GridHeader_VPC, "N2", 100, _
                        HAlign.Right, HAlign.Right, 5)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_pdv", str_GridHeader_RAZLIKA & vbNewLine & _
                                                      str_GridHeader_PDV, "N2", 100, _
                        HAlign.Right, HAlign.Right, 6)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_mpc", str_GridHeader_RAZLIKA & vbNewLine & _
                                                      str_GridHeader_MPC, "N2", 100, _
                        HAlign.Right, HAlign.Right, 7)


            ' Columns 8 to 12 mirror the difference columns 3 to 7 for the found amounts.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_zat_tot_pros_nab_vpc", str_GridHeader_UK_ZAT & vbNewLine & _
                                                      str_GridHeader_NAB_VPC, "N2", 100, _
                        HAlign.Right, HAlign.Right, 8)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_zat_pov_naknada", str_GridHeader_ZAT & vbNewLine & _
                                                      str_GridHeader_P_NAK, "N2", 80, _
                        HAlign.Right, HAlign.Right, 9)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_zat_vpc", str_GridHeader_ZATECENO & vbNewLine & _
                                                      str_GridHeader_VPC, "N2", 100, _
                        HAlign.Right, HAlign.Right, 10)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_zat_pdv", str_GridHeader_ZATECENO & vbNewLine & _
                                                      str_GridHeader_PDV, "N2", 100, _
                        HAlign.Right, HAlign.Right, 11)

            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_zat_mpc", str_GridHeader_ZATECENO & vbNewLine & _
                                                      str_GridHeader_MPC, "N2", 100, _
                        HAlign.Right, HAlign.Right, 12)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565009" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "NAVIGATION BUTTONS"

    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_up.Click, UltraButton_page_down.Click
        Try
            ' The helper receives the button's Name, so renaming any of the four navigation
            ' buttons changes the string it gets.
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565010" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "MODUL"

    ''' <summary>
    ''' One handler serves all four bottom buttons and dispatches on the control's Name. If a button
    ''' is renamed in the designer, no Case matches and the click silently does nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click, _
                                                                                                           UltraButton_Tisak.Click, _
                                                                                                           UltraButton_Ispravak.Click, _
                                                                                                           UltraButton_Detalji.Click

        Try
            Dim objBtn As Infragistics.Win.Misc.UltraButton
            objBtn = CType(sender, Infragistics.Win.Misc.UltraButton)

            Select Case objBtn.Name
                Case "UltraButton_Ispravak"
                    Call StartOption_INVENTURA_ISPRAVAK()
                Case "UltraButton_Detalji"
                    Call StartOption_INVENTURA_DETALJI()
                Case "UltraButton_Tisak"
                    Call StartOption_TISAK()

                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565011" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Needs an active row and the user's OK on the confirmation box. It then reads iz_id_pk from
    ''' the row and calls the database method. A result of exactly 1 closes this form with Retry for
    ''' the caller to handle, and any other value shows an error while the form stays open.
    ''' </summary>
    Sub StartOption_INVENTURA_ISPRAVAK()
        Try
            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim MsgBox_frm As frm_Pub_MESSAGEBOX
                MsgBox_frm = New frm_Pub_MESSAGEBOX(frm_inventura_List_MsgBox_ISPRAVAK, Enum_MessageBox.MSG_QUESTION)
                ' Any DialogResult other than OK from the question box, including closing it,
                ' leaves the method before the database is touched.
                Call MsgBox_frm.ShowDialog()

                If MsgBox_frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If


                Dim SelectRow As Infragistics.Win.UltraWinGrid.UltraGridRow
                SelectRow = Me.UltraGrid_Main.ActiveRow

                ' The key cell is converted by the shared DB-to-app helper, so a database value
                ' type becomes the Integer that the write-mode call expects.
                Dim PK_id As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(SelectRow.Cells("iz_id_pk").Value)

                Dim ResInt As Integer = var_DatabaseObject.DBase_Skladiste_Set_INVENTURA_WRITE_MODE(PK_id)

                If ResInt = 1 Then
                    ' Setting DialogResult closes the modal list. The caller must check for Retry
                    ' to know that the write-mode change succeeded.
                    Me.DialogResult = Windows.Forms.DialogResult.Retry
                Else
                    Dim MsgBox_Err_frm As frm_Pub_MESSAGEBOX
                    MsgBox_Err_frm = New frm_Pub_MESSAGEBOX(frm_inventura_List_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                    Call MsgBox_Err_frm.ShowDialog()
                End If
            End If

        Catch ex As Exception
            ' The user sees the full ex.ToString text, stack trace included, and the same text is
            ' logged under its own code.
            Dim MsgBox_frm As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            Call MsgBox_frm.ShowDialog()

            Call mod_log_ErrorFileWrite("10565013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected document by its iz_id_pk and shows it in frm_Skladiste_INVENTURA_Item in
    ''' read-only view mode, with the exit message set for leaving without saving. The item form's
    ''' mode and exit message are assigned before SetData and ShowDialog.
    ''' </summary>
    Sub StartOption_INVENTURA_DETALJI()
        Try
            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then


                Dim InDoc As New cls_sklad_INVENTURA_Item
                Dim PK_ID As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("iz_id_pk").Value)

                ' The object created on the line above is replaced by the one the database call
                ' returns.
                InDoc = var_DatabaseObject.DBase_Skladiste_Get_INVENTURA_BY_ID(PK_ID)

                Dim form_Ins As New frm_Skladiste_INVENTURA_Item
                form_Ins.enum_FormMode = Enum_DialogMode.VIEW_READONLY
                form_Ins.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                form_Ins.SetData(InDoc)
                form_Ins.ShowDialog()

            End If
        Catch ex As Exception
            Dim MsgBox_frm As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            Call MsgBox_frm.ShowDialog()

            Call mod_log_ErrorFileWrite("10565014" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
#Region "PRINT"

    ''' <summary>
    ''' Does nothing without an active row, even though every output below uses the whole list in
    ''' CurObj rather than that row. The chooser's v_Selected_Index, 1 to 5, picks the output, and
    ''' any other value falls through the Select Case with no action.
    ''' </summary>
    Sub StartOption_TISAK()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then
                Exit Sub
            End If


            Dim PrintSelect_frm As frm_Pub_PRINT_SELECT
            PrintSelect_frm = New frm_Pub_PRINT_SELECT

            Call PrintSelect_frm.ShowDialog()
            ' Repaints this form and processes pending messages once the chooser closes, so the
            ' chooser's area is redrawn before a possibly long print or export starts.
            Call Me.Refresh()
            Call System.Windows.Forms.Application.DoEvents()

            Select Case PrintSelect_frm.v_Selected_Index

                Case 1  '"POS PRINTER"
                    Call StartOption_PRINT_POS()

                Case 2  '"A4 PRINTER"
                    Call StartOption_PRINT_A4()

                Case 3  '"PDF FILE"
                    Call StartOption_CREATE_PDF()

                Case 4  '"EXCEL XLS"
                    Call StartOption_CREATE_EXCEL()

                Case 5  '"EMAIL"
                    Call StartOption_EMAIL_SEND()

            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("340065000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Sub StartOption_PRINT_POS()
        Try


            ' The POS print form gets the POS printer config and the UKUPNO Zaduzenje difference
            ' in its constructor. It then gets the list object and the print index before it is
            ' shown.
            Dim form_Pom As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CurObj.Count_Razlika_Zaduzenje_UKUPNO)
            Call form_Pom.SetPrintObjectAndIndex(Me.CurObj, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA)
            form_Pom.ShowDialog()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("340065001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_PRINT_A4()
        Try
            Dim form_Pom As New frm_Pub_PRINT_A4

            ' StartPrint runs before ShowDialog, so the A4 form already has its content when it
            ' opens.
            Call form_Pom.StartPrint(Me.CurObj, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA)
            form_Pom.ShowDialog()

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("340065002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the file name as v_PoslProstor and v_NapUredaj, both trimmed and joined by an
    ''' underscore, then a space and the report title. When IsAll is False, it appends a space and
    ''' the period as dd.MM.yyyy-dd.MM.yyyy. No extension is added here. The Excel and email paths
    ''' build the same name, so a change must be made in all three.
    ''' </summary>
    Sub StartOption_CREATE_PDF()
        Try

            Dim file_name As String
            If CurObj.IsAll = False Then
                file_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                     str_Report_Title_LISTA_INVENTURA & " " & CurObj.StartDate.ToString("dd.MM.yyyy") & "-" _
                     & CurObj.EndDate.ToString("dd.MM.yyyy")
            Else
                file_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_INVENTURA
            End If

            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA, file_name, CurObj)

        Catch ex As Exception
            ' Only ex.Message is shown here, while the log still gets the full ex.ToString.
            Dim MsgBox_frm As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call MsgBox_frm.ShowDialog()

            Call mod_log_ErrorFileWrite("340065003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Sub StartOption_CREATE_EXCEL()
        Try
            Dim file_name As String
            If CurObj.IsAll = False Then
                file_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                     str_Report_Title_LISTA_INVENTURA & " " & CurObj.StartDate.ToString("dd.MM.yyyy") & "-" _
                     & CurObj.EndDate.ToString("dd.MM.yyyy")
            Else
                file_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_INVENTURA
            End If

            ' Unlike the PDF and email paths, the Excel export also receives the grid itself,
            ' besides CurObj.
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA, file_name, CurObj, Me.UltraGrid_Main)

        Catch ex As Exception
            Dim MsgBox_frm As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call MsgBox_frm.ShowDialog()

            Call mod_log_ErrorFileWrite("340065004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same file name as PDF and Excel, then sends the list through the shared email
    ''' helper with the same print index.
    ''' </summary>
    Sub StartOption_EMAIL_SEND()
        Try

            Dim file_name As String
            If CurObj.IsAll = False Then
                file_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                     str_Report_Title_LISTA_INVENTURA & " " & CurObj.StartDate.ToString("dd.MM.yyyy") & "-" _
                     & CurObj.EndDate.ToString("dd.MM.yyyy")
            Else
                file_name = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_INVENTURA
            End If

            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_INVENTURA, file_name, CurObj)

        Catch ex As Exception
            Dim MsgBox_frm As frm_Pub_MESSAGEBOX = New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            Call MsgBox_frm.ShowDialog()

            Call mod_log_ErrorFileWrite("340065005" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
