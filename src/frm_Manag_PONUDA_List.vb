''' <summary>
''' Shows a sortable grid of records bound to the DataView held by a cls_man_PONUDA_List, with a
''' formatted grand total and a row count in the grid caption. The caller must construct the form,
''' call SetData and then show it, because the Load handler, the sorting code and every StartOption_
''' routine read CurObj and the bound grid. Function keys and the bottom buttons both lead to the
''' same StartOption_ routines: sort order, new, edit, delete, read-only details and the import
''' option. New, edit and details open frm_Manag_PONUDA_Item in different dialog modes, and the
''' first two copy its Current_Obj back into the grid row before recalculating the total. The import
''' option ends the dialog with DialogResult.Retry and leaves the loaded record in SelPonudaObj for
''' the code that showed the form.
''' </summary>
Public Class frm_Manag_PONUDA_List

    ''' <summary>
    ''' List object given to SetData; its Ponude_DView is the grid's data source, and its
    ''' SortBy_Index, SortBy_Description and totals are read and written by the sort, new, edit and
    ''' delete routines.
    ''' </summary>
    Public CurObj As cls_man_PONUDA_List
    ''' <summary>
    ''' Filled only by StartOption_IMPORT_RACUN, just before the form closes with
    ''' DialogResult.Retry, so it is meaningful only when that is the dialog result.
    ''' </summary>
    Public SelPonudaObj As cls_man_PONUDA_Item
    ''' <summary>
    ''' Set once from the constructor argument; StartOption_IMPORT_RACUN checks it and refuses the
    ''' import with an error message while it is False.
    ''' </summary>
    Dim isDjelatnikDio As Boolean

    Public Sub New(ByVal inDjelatnikDio As Boolean)

        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            isDjelatnikDio = inDjelatnikDio

            ' Styling runs before the captions are set, and it also decides which buttons and
            ' F-option labels are visible for the current program type.
            Call Display_GUI()

            Call SetAllStaticStrings()

            ' With the toolbar option on, the form keeps a fixed single border, otherwise it is
            ' borderless; any exception in this constructor is only logged, so the form can still
            ' open half initialised.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Management_Ponuda_Lista_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Updates are suspended around the move to the first row so the grid paints once;
            ' activating that row raises AfterRowActivate, which also selects it, so the list
            ' opens with its first record highlighted. With no rows the action has nothing to
            ' activate.
            UltraGrid_Main.BeginUpdate()
            Application.DoEvents()
            UltraGrid_Main.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstRowInBand)
            UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            mod_log_ErrorFileWrite("41121001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Management_Ponuda_Lista_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            ' Keyboard map for the same options the bottom buttons offer: F2 sort, F5 new, F6
            ' edit, F8 delete, F9 import, Enter details, Escape closes the form with Cancel. While
            ' a child control has focus, the form sees these keys only if KeyPreview is enabled on
            ' it.
            If e.KeyCode = Keys.F2 Then
                Call StartOption_REDOSLIJED()
            ElseIf e.KeyCode = Keys.F5 Then
                Call StartOption_UNOS()
            ElseIf e.KeyCode = Keys.F6 Then
                Call StartOption_IZMJENA()
            ElseIf e.KeyCode = Keys.F8 Then
                Call StartOption_BRISI()
            ElseIf e.KeyCode = Keys.F9 Then
                Call StartOption_IMPORT_RACUN()
            ElseIf e.KeyCode = Keys.Enter Then
                Call StartOption_DETALJI()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            ' The form title and the headline label share one caption string; the two F-option
            ' labels hold the key hints that Display_GUI shows only in PC mode.
            Me.Text = frm_Ponuda_List_LblMain
            lbl_main.Text = frm_Ponuda_List_LblMain
            lbl_Stat_1.Text = str_PT_UKUPNO

            UltraButton_Unos.Text = str_Btn_UNOS
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Izmjena.Text = str_Btn_IZMJENA
            UltraButton_Brisi.Text = str_Btn_BRISI
            UltraButton_Detalji.Text = str_Btn_DETALJI
            UltraButton_Import_Racun.Text = str_Btn_IMPORT_RACUN

            lab_F_options_1.Text = frm_Ponuda_List_Fopt_1
            lab_F_options_2.Text = frm_Ponuda_List_Fopt_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121003" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Public Sub SetData(ByVal InObj As cls_man_PONUDA_List)
        Try

            CurObj = InObj

            ' The sort is set before binding so the grid first loads its rows in number order;
            ' Apply_SortByCurrentIndex below sets the same sort again and fills the sort label and
            ' description.
            CurObj.Ponude_DView.Sort = "pnz_broj"

            UltraGrid_Main.DataSource = CurObj.Ponude_DView

            ' Formats with group separators and exactly two decimals using the current culture,
            ' e.g. 12345.6 becomes 12,345.60 where a comma groups thousands; the same format is
            ' reused after every new, edit and delete.
            lbl_TOTAL.Text = CurObj.Total_Ukupno.ToString("####,##0.00")

            ' Caption shows the row count of the grid's top band straight after binding, e.g. 25
            ' bound rows give the caption string followed by " 25"; new and delete refresh it the
            ' same way.
            UltraGrid_Main.Text = frm_Ponuda_List_GridCaption_ItemNr & " " & CStr(UltraGrid_Main.Rows.Count)

            CurObj.SortBy_Index = 1
            Call Apply_SortByCurrentIndex()

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Proposes the number for a new record as one more than the largest pnz_broj among the grid
    ''' rows: numbers 3, 7 and 5 give 8, and gaps are never reused. An empty grid gives 1, and so
    ''' does any exception, which is logged. The result is declared without a type, so
    ''' StartOption_UNOS converts it with CInt.
    ''' </summary>
    Public Function GetNextFree_BrojPonude()
        Try

            Dim i As Integer
            Dim NFR_Broj As Integer = UltraGrid_Main.Rows.Count
            Dim LastNr As Integer = 0
            Dim tmpLast As Integer = 0
            For i = 0 To NFR_Broj - 1
                ' Each cell goes through the DB-to-app integer converter before the comparison, so
                ' null cells are handled however that converter handles them rather than by a
                ' direct cast.
                tmpLast = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.Rows(i).Cells("pnz_broj").Value)
                If tmpLast > LastNr Then LastNr = tmpLast
            Next
            LastNr = LastNr + 1
            Return LastNr

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121005" & vbNewLine & ex.ToString)
            Return 1
        End Try
    End Function


    ''' <summary>
    ''' Maps CurObj.SortBy_Index to a DataView sort column and keeps SortBy_Description and
    ''' lbl_SortBy in step with it. The cases 1 to 6 must match the SortIndex values built in
    ''' GetOrderDatatable; an index outside 1 to 6 matches no case and leaves the sort, label and
    ''' description unchanged.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try

            Select Case CurObj.SortBy_Index
                Case 1  ' BROJ
                    ' Each case sets three things together (view sort, stored description and
                    ' visible label), so a new sort option needs a case here, a row in
                    ' GetOrderDatatable and a matching column in the bound view.
                    CurObj.Ponude_DView.Sort = "pnz_broj"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJ
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_BROJ
                Case 2  ' VRIJEME
                    CurObj.Ponude_DView.Sort = "pnz_nadnevak"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_VRIJEME
                Case 3  ' DJELATNIK
                    CurObj.Ponude_DView.Sort = "dj_name"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_DJELATNIK
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_DJELATNIK
                Case 4  ' TVRTKA
                    CurObj.Ponude_DView.Sort = "tv_ime"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_TVRTKA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_TVRTKA
                Case 5  ' OSOBA
                    CurObj.Ponude_DView.Sort = "na_ime"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_OSOBA
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_OSOBA
                Case 6  ' IZNOS
                    ' Sorting by amount uses count_ukupno, the same column shown as the grid's
                    ' total and written back by the new and edit routines.
                    CurObj.Ponude_DView.Sort = "count_ukupno"
                    CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS
                    lbl_SortBy.Text = str_REDOSLIJED & " " & str_SortBy_IZNOS
            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("4535345345" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the choices for the sort dialog: an Int32 SortIndex and a display name per option.
    ''' StartOption_REDOSLIJED reads SortIndex back from the chosen row and stores it in
    ''' CurObj.SortBy_Index, so these numbers are the contract with Apply_SortByCurrentIndex.
    ''' Returns Nothing on error.
    ''' </summary>
    Public Function GetOrderDatatable() As DataTable
        Try

            Dim dtOrderBy As New DataTable
            dtOrderBy.Columns.Add("SortIndex", Type.GetType("System.Int32"))
            dtOrderBy.Columns.Add("SortByName", Type.GetType("System.String"))

            ' The index is given as the string "1"; the DataTable converts it to the Int32 column
            ' type when the row is added.
            dtOrderBy.Rows.Add("1", str_SortBy_BROJ)
            dtOrderBy.Rows.Add("2", str_SortBy_VRIJEME)
            dtOrderBy.Rows.Add("3", str_SortBy_DJELATNIK)
            dtOrderBy.Rows.Add("4", str_SortBy_TVRTKA)
            dtOrderBy.Rows.Add("5", str_SortBy_OSOBA)
            dtOrderBy.Rows.Add("6", str_SortBy_IZNOS)

            Return dtOrderBy

        Catch ex As Exception
            mod_log_ErrorFileWrite("307600802" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function


    Private Sub Display_GUI()
        Try

            ' Applies the shared skin: form colour, label roles, grid styling and button styling,
            ' each through its common SET_GUI_ routine so this form matches the others.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_SortBy)

            Call SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            Call SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            Call SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_1)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            Call SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Unos)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Redoslijed)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Izmjena)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Brisi)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Detalji)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Import_Racun)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)

            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)

            ' PC builds are meant for keyboard use: the grid fills the form, both touch button
            ' panels and every button are hidden, and the F-key hint labels are shown. Every other
            ' program type gets the reverse, with all buttons visible and the hints hidden.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                UltraGrid_Main.Dock = DockStyle.Fill
                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Unos.Visible = False
                UltraButton_Redoslijed.Visible = False
                UltraButton_Izmjena.Visible = False
                UltraButton_Brisi.Visible = False
                UltraButton_Detalji.Visible = False
                UltraButton_Import_Racun.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options_1.Visible = True
                lab_F_options_2.Visible = True
            Else
                UltraButton_Redoslijed.Visible = True

                UltraButton_Unos.Visible = True
                UltraButton_Izmjena.Visible = True
                UltraButton_Brisi.Visible = True
                UltraButton_Detalji.Visible = True
                UltraButton_Import_Racun.Visible = True
                UltraButton_Cancel.Visible = True

                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lab_F_options_1.Visible = False
                lab_F_options_2.Visible = False
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try

            ' Stacks the four navigation buttons top to bottom with the shared spacing between
            ' them. With a 400 pixel panel and a spacing of 4, each height is (400 - 3*4) / 4 = 97
            ' and the tops are 0, 101, 202 and 303.
            Dim i_NumberOfButtons As Integer = 4
            Dim i_Panel_Height As Integer = Panel_Buttons_UpDown.Height
            ' CInt rounds the quotient to the nearest integer with ties to even, so the button
            ' height can be a pixel more or less than an exact share of the panel.
            Dim i_NewButtonHeight As Integer = CInt((i_Panel_Height - ((i_NumberOfButtons - 1) * var_RazmakIzmedjuBotuna)) / i_NumberOfButtons)

            UltraButton_page_up.Height = i_NewButtonHeight
            UltraButton_up.Height = i_NewButtonHeight
            UltraButton_down.Height = i_NewButtonHeight
            UltraButton_page_down.Height = i_NewButtonHeight

            UltraButton_page_up.Location = New Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New Point(UltraButton_up.Location.X, i_NewButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New Point(UltraButton_down.Location.X, (2 * i_NewButtonHeight) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New Point(UltraButton_page_down.Location.X, (3 * i_NewButtonHeight) + (3 * var_RazmakIzmedjuBotuna))

            ' The last button is stretched or shrunk to end exactly at the panel edge, absorbing
            ' the rounding: a 401 pixel panel gives 97.25, rounded to 97, so page_down starts at
            ' 303 and gets height 98.
            UltraButton_page_down.Height = i_Panel_Height - UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try

            ' Lays the seven bottom buttons out left to right with equal widths and the shared
            ' spacing. With a 700 pixel panel and spacing 4, the width is CInt(676 / 7) =
            ' CInt(96.57) = 97 and the left edges are 0, 101, 202, 303, 404, 505 and 606.
            Dim i_NumberOfButtons As Integer = 7
            Dim i_Panel_Width As Integer = Panel_Bottom_Buttons.Width
            Dim i_NewButtonWidth As Integer = CInt((i_Panel_Width - ((i_NumberOfButtons - 1) * var_RazmakIzmedjuBotuna)) / i_NumberOfButtons)

            UltraButton_Redoslijed.Width = i_NewButtonWidth

            UltraButton_Unos.Width = i_NewButtonWidth
            UltraButton_Izmjena.Width = i_NewButtonWidth
            UltraButton_Brisi.Width = i_NewButtonWidth
            UltraButton_Detalji.Width = i_NewButtonWidth
            UltraButton_Import_Racun.Width = i_NewButtonWidth
            UltraButton_Cancel.Width = i_NewButtonWidth

            ' Only X is recomputed; each button keeps its designer Y position, so the row's
            ' vertical placement comes from the designer.
            UltraButton_Redoslijed.Location = New Point(0, UltraButton_Redoslijed.Location.Y)

            UltraButton_Unos.Location = New Point(i_NewButtonWidth + var_RazmakIzmedjuBotuna, UltraButton_Unos.Location.Y)
            UltraButton_Izmjena.Location = New Point((2 * i_NewButtonWidth) + (2 * var_RazmakIzmedjuBotuna), UltraButton_Izmjena.Location.Y)
            UltraButton_Brisi.Location = New Point((3 * i_NewButtonWidth) + (3 * var_RazmakIzmedjuBotuna), UltraButton_Brisi.Location.Y)
            UltraButton_Detalji.Location = New Point((4 * i_NewButtonWidth) + (4 * var_RazmakIzmedjuBotuna), UltraButton_Detalji.Location.Y)
            UltraButton_Import_Racun.Location = New Point((5 * i_NewButtonWidth) + (5 * var_RazmakIzmedjuBotuna), UltraButton_Import_Racun.Location.Y)
            UltraButton_Cancel.Location = New Point((6 * i_NewButtonWidth) + (6 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)
            ' Cancel is resized to reach the right edge, absorbing the rounding; in the 700 pixel
            ' example it starts at 606 and ends up 94 wide instead of 97.
            UltraButton_Cancel.Width = i_Panel_Width - UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Makes selection follow activation, so keyboard moves, navigation buttons and
            ' mod_ultra_grid_SelectRow all leave the active row highlighted.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("41121009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            ' Every column of the bound view is first hidden and made read-only, and only the
            ' columns listed below are shown again. Keys, foreign keys and address fields such as
            ' pnz_id_pk, pnz_dj_id_fk and tv_adresa remain in the data but invisible, and the grid
            ' cannot be edited directly.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 10

            ' Arguments: column key, header text, format, width, header and cell alignment, and a
            ' final number that runs 0 to 9 in the order the columns are listed here. The date
            ' column uses dd.MM.yyyy and the three amount columns use N2 with right alignment.
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_broj", str_GridHeader_BROJ, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_nadnevak", str_GridHeader_NADNEVAK, "dd.MM.yyyy", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 140, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_TVRTKA, "", 140, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_ime", str_GridHeader_OSOBA, "", 140, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_napomena", str_GridHeader_NAPOMENA, "", 160, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "count_pov_nak", str_GridHeader_POV_NAK, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "count_pdv", str_GridHeader_PDV, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "count_ukupno", str_GridHeader_UKUPNO, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)

            Call mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_status", str_GridHeader_ST, "", 30, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' All four navigation buttons share this handler; the button's Name is what tells
    ''' mod_ultra_grid_NavigateBtnPresseed which move to make, so renaming these buttons in the
    ''' designer changes what the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_up.Click,
                                                                                      UltraButton_down.Click, UltraButton_page_down.Click
        Try

            Dim sender_UltraButton As Infragistics.Win.Misc.UltraButton
            sender_UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, sender_UltraButton.Name)

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the sender's Name string to the same routines as the function keys; a renamed
    ''' button matches no branch, and its click then does nothing without any error.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Redoslijed.Click, UltraButton_Unos.Click, UltraButton_Izmjena.Click,
                                                                                UltraButton_Brisi.Click, UltraButton_Detalji.Click, UltraButton_Import_Racun.Click,
                                                                                UltraButton_Cancel.Click
        Try

            Dim sender_Button As Infragistics.Win.Misc.UltraButton
            sender_Button = CType(sender, Infragistics.Win.Misc.UltraButton)

            If sender_Button.Name = "UltraButton_Redoslijed" Then
                StartOption_REDOSLIJED()
            ElseIf sender_Button.Name = "UltraButton_Unos" Then
                StartOption_UNOS()
            ElseIf sender_Button.Name = "UltraButton_Izmjena" Then
                StartOption_IZMJENA()
            ElseIf sender_Button.Name = "UltraButton_Brisi" Then
                StartOption_BRISI()
            ElseIf sender_Button.Name = "UltraButton_Import_Racun" Then
                StartOption_IMPORT_RACUN()
            ElseIf sender_Button.Name = "UltraButton_Detalji" Then
                StartOption_DETALJI()
            ElseIf sender_Button.Name = "UltraButton_Cancel" Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the sort picker filled from GetOrderDatatable; only an OK result changes
    ''' CurObj.SortBy_Index and reapplies the sort, so cancelling keeps the current order.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try

            Dim Form_LIST_SORT As New frm_Pub_LIST_SELECT_SORTBY

            Form_LIST_SORT.SetData(GetOrderDatatable)
            Form_LIST_SORT.ShowDialog()

            If Form_LIST_SORT.DialogResult = Windows.Forms.DialogResult.OK Then

                ' sel_SortByRow is the row chosen in the picker; its SortIndex is one of 1 to 6
                ' from GetOrderDatatable, so Apply_SortByCurrentIndex always finds a matching
                ' case.
                CurObj.SortBy_Index = CInt(Form_LIST_SORT.sel_SortByRow.Cells("SortIndex").Value)

                Call Apply_SortByCurrentIndex()

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("3242545435" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_UNOS()
        Try

            ' A new empty record gets the next number from GetNextFree_BrojPonude before the item
            ' dialog opens in new mode; the dialog may still change it, since the grid takes Broj
            ' from Current_Obj afterwards.
            Dim tmpnew_Obj As New cls_man_PONUDA_Item
            tmpnew_Obj.Broj = CInt(GetNextFree_BrojPonude())

            Dim Form_Item As New frm_Manag_PONUDA_Item(Enum_DialogMode.VIEW_NEW)

            Form_Item.SetData(tmpnew_Obj)
            Form_Item.ShowDialog()


            ' Repaints the list and pumps pending messages right after the modal dialog closes, so
            ' the area it covered is redrawn before the grid is updated.
            Me.Refresh() : Application.DoEvents()


            If Form_Item.DialogResult = Windows.Forms.DialogResult.OK Then

                ' On OK the new record goes into the list through the DataView rather than by
                ' reloading: AddNew creates a pending row, each column is filled from the dialog's
                ' Current_Obj, and EndEdit commits it to the underlying table. This column list
                ' must stay in step with the one in StartOption_IZMJENA and with the columns the
                ' view provides.
                Dim drv As DataRowView = CurObj.Ponude_DView.AddNew()

                drv("pnz_id_pk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Item.Current_Obj.ID)
                drv("pnz_broj") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Item.Current_Obj.Broj)
                drv("pnz_nadnevak") = mod_convert_data_APP_To_DB_Get_DATE(Form_Item.Current_Obj.Nadnevak)
                drv("pnz_dj_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Item.Current_Obj.Djelatnik_ID)
                drv("pnz_na_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Item.Current_Obj.Narucitelj_ID)

                drv("dj_name") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Djelatnik_Name)
                drv("pnz_tv_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Item.Current_Obj.Tvrtka_ID)
                drv("tv_ime") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_Name)
                drv("tv_adresa") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_Address_Name)
                drv("tv_adresa_broj") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_Address_Number)
                drv("tv_mjesto") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_Mjesto_Name)
                drv("tv_mjesto_postanski_broj") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_Mjesto_PostanskiBroj)
                drv("tv_state") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_Drzava)
                drv("tv_oib") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Tvrtka_OIB)
                drv("na_ime") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Narucitelj_Name)
                drv("pnz_napomena") = mod_convert_data_APP_To_DB_Get_TEXT(Form_Item.Current_Obj.Napomena)

                ' Status and the three totals are assigned unconverted, unlike the other fields
                ' that pass through the APP-to-DB converters.
                drv("pnz_status") = Form_Item.Current_Obj.Status

                drv("count_pov_nak") = Form_Item.Current_Obj.Tot_PovNak
                drv("count_pdv") = Form_Item.Current_Obj.Tot_PDV
                drv("count_ukupno") = Form_Item.Current_Obj.Tot_Ukupno

                drv.EndEdit()
                ' UpdateData makes the grid take the committed row; the new row is then selected
                ' by its pnz_id_pk, so it is found wherever the current sort has placed it.
                UltraGrid_Main.UpdateData()

                Call mod_ultra_grid_SelectRow(UltraGrid_Main, "pnz_id_pk", CStr(Form_Item.Current_Obj.ID))
                UltraGrid_Main.Text = frm_Ponuda_List_GridCaption_ItemNr & " " & CStr(UltraGrid_Main.Rows.Count)

                ' The list object recalculates its total from its data after the row is added, and
                ' the label is refreshed with the same two-decimal format as in SetData.
                Call CurObj.Recalculate_Total_Values()
                lbl_TOTAL.Text = CurObj.Total_Ukupno.ToString("####,##0.00")

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZMJENA()
        Try

            ' Nothing happens without an active row except a timed error message; the record is
            ' then reloaded from the database by its ID instead of being built from the grid
            ' cells, so the dialog edits the stored version.
            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim Ponuda_Active_ROW As Infragistics.Win.UltraWinGrid.UltraGridRow

                Ponuda_Active_ROW = UltraGrid_Main.ActiveRow

                Dim Ponuda_ID As Integer
                Ponuda_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Ponuda_Active_ROW.Cells("pnz_id_pk").Value)

                Dim Ponuda_tmp_Object As cls_man_PONUDA_Item
                Ponuda_tmp_Object = var_DatabaseObject.Management_Get_PONUDA_BY_ID(Ponuda_ID)

                ' The dialog opens in edit mode; on OK its Current_Obj is copied cell by cell into
                ' the same grid row, with the same columns and conversions as StartOption_UNOS
                ' uses, so both lists change together.
                Dim Form_Narudzba As New frm_Manag_PONUDA_Item(Enum_DialogMode.VIEW_EDIT)
                Form_Narudzba.SetData(Ponuda_tmp_Object)
                Form_Narudzba.ShowDialog()

                Me.Refresh() : Application.DoEvents()

                If Form_Narudzba.DialogResult = Windows.Forms.DialogResult.OK Then

                    Ponuda_Active_ROW.Cells("pnz_id_pk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Narudzba.Current_Obj.ID)
                    Ponuda_Active_ROW.Cells("pnz_broj").Value = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Narudzba.Current_Obj.Broj)
                    Ponuda_Active_ROW.Cells("pnz_nadnevak").Value = mod_convert_data_APP_To_DB_Get_DATE(Form_Narudzba.Current_Obj.Nadnevak)
                    Ponuda_Active_ROW.Cells("pnz_dj_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Narudzba.Current_Obj.Djelatnik_ID)
                    Ponuda_Active_ROW.Cells("dj_name").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Djelatnik_Name)

                    Ponuda_Active_ROW.Cells("pnz_tv_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Narudzba.Current_Obj.Tvrtka_ID)
                    Ponuda_Active_ROW.Cells("tv_ime").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_Name)
                    Ponuda_Active_ROW.Cells("tv_adresa").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_Address_Name)
                    Ponuda_Active_ROW.Cells("tv_adresa_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_Address_Number)
                    Ponuda_Active_ROW.Cells("tv_mjesto").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_Mjesto_Name)
                    Ponuda_Active_ROW.Cells("tv_mjesto_postanski_broj").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_Mjesto_PostanskiBroj)
                    Ponuda_Active_ROW.Cells("tv_state").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_Drzava)
                    Ponuda_Active_ROW.Cells("tv_oib").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Tvrtka_OIB)


                    Ponuda_Active_ROW.Cells("pnz_na_id_fk").Value = mod_convert_data_APP_To_DB_Get_INTEGER(Form_Narudzba.Current_Obj.Narucitelj_ID)
                    Ponuda_Active_ROW.Cells("na_ime").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Narucitelj_Name)
                    Ponuda_Active_ROW.Cells("pnz_napomena").Value = mod_convert_data_APP_To_DB_Get_TEXT(Form_Narudzba.Current_Obj.Napomena)

                    Ponuda_Active_ROW.Cells("pnz_status").Value = Form_Narudzba.Current_Obj.Status

                    Ponuda_Active_ROW.Cells("count_pov_nak").Value = Form_Narudzba.Current_Obj.Tot_PovNak
                    Ponuda_Active_ROW.Cells("count_pdv").Value = Form_Narudzba.Current_Obj.Tot_PDV
                    Ponuda_Active_ROW.Cells("count_ukupno").Value = Form_Narudzba.Current_Obj.Tot_Ukupno

                    ' Commits the cell edits to the bound data before the row is selected again by
                    ' ID, because under the current sort the changed values can move the row.
                    UltraGrid_Main.UpdateData()

                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, "pnz_id_pk", CStr(Form_Narudzba.Current_Obj.ID))

                    ' Scrolls the first row scroll region so the reselected active row is visible
                    ' after any reordering.
                    UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
                    Call CurObj.Recalculate_Total_Values()
                    lbl_TOTAL.Text = CurObj.Total_Ukupno.ToString("####,##0.00")

                    ' Writes an activity entry with the record's number and its new total in the
                    ' same two-decimal format; it is written only after a successful OK from the
                    ' dialog.
                    Call mod_activity_INSERT_ACTIVITY(str_ActLog_IZMJENA_PONUDE, str_PT_BROJ_PONUDE & " " & CStr(Form_Narudzba.Current_Obj.Broj) & "    " &
                            str_PT_IZNOS & ", " & Form_Narudzba.Current_Obj.Tot_Ukupno.ToString("####,##0.00"))

                End If

            Else
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("41121014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the edit routine, reloading the record by the active row's pnz_id_pk, but the
    ''' dialog opens read-only and nothing is written back to the grid or the total afterwards.
    ''' </summary>
    Public Sub StartOption_DETALJI()
        Try

            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim Narudzba_Active_ROW As Infragistics.Win.UltraWinGrid.UltraGridRow

                Narudzba_Active_ROW = UltraGrid_Main.ActiveRow

                Dim Ponuda_ID As Integer
                Ponuda_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Narudzba_Active_ROW.Cells("pnz_id_pk").Value)

                Dim Narudzba_tmp_Object As cls_man_PONUDA_Item
                Narudzba_tmp_Object = var_DatabaseObject.Management_Get_PONUDA_BY_ID(Ponuda_ID)

                Dim Form_Narudzba As New frm_Manag_PONUDA_Item(Enum_DialogMode.VIEW_READONLY)
                Form_Narudzba.SetData(Narudzba_tmp_Object)
                Form_Narudzba.ShowDialog()
            Else
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("41121015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_BRISI()
        Try

            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                ' The ID, number, amount and row index are read before the confirmation dialog
                ' because the row no longer exists after deletion, and the activity entry and
                ' reselection still need them.
                Dim del_id As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("pnz_id_pk").Value)
                Dim del_broj As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("pnz_broj").Value)
                Dim del_iznos As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("count_ukupno").Value)
                Dim del_index As Integer = UltraGrid_Main.ActiveRow.Index

                Dim Form_MSG As New frm_Pub_MESSAGEBOX(frm_Ponuda_List_MsgBox_AskDelete, Enum_MessageBox.MSG_QUESTION)
                Form_MSG.ShowDialog()

                Me.Refresh() : Application.DoEvents()

                If Form_MSG.DialogResult = Windows.Forms.DialogResult.OK Then

                    ' The database delete comes first; if it throws, the grid row stays in place
                    ' and the catch block shows a message taken from the exception text, so the
                    ' list and the stored data stay in agreement.
                    var_DatabaseObject.Management_Delete_PONUDA(del_id)

                    ' brisanje retka, odabir retka na spremljenom index-u
                    UltraGrid_Main.ActiveRow.Delete(False)
                    Call mod_ultra_grid_SelectRow(UltraGrid_Main, del_index)

                    UltraGrid_Main.Text = frm_Ponuda_List_GridCaption_ItemNr & " " & CStr(UltraGrid_Main.Rows.Count)
                    ' Caption count and total are refreshed after the removal, then the delete is
                    ' logged with the number and amount captured before it.
                    Call CurObj.Recalculate_Total_Values()
                    lbl_TOTAL.Text = CurObj.Total_Ukupno.ToString("####,##0.00")

                    Call mod_activity_INSERT_ACTIVITY(str_ActLog_BRISANJE_PONUDE, str_PT_BROJ_PONUDE & " " & CStr(del_broj) & "    " &
                            str_PT_IZNOS & ", " & del_iznos.ToString("####,##0.00"))
                End If

            Else
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If

        Catch ex As Exception
            ' The database error text produced by mod_public_Get_DBase_ErrorMessage is shown to
            ' the user, and the full exception is also written to the error log.
            Dim tmp_DBase_ERROR_MESSAGE As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(tmp_DBase_ERROR_MESSAGE, Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()

            mod_log_ErrorFileWrite("41121016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IMPORT_RACUN()
        Try

            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                ' Import is refused for forms built with inDjelatnikDio set to False; Exit Sub
                ' leaves before the confirmation question and before any database read.
                If isDjelatnikDio = False Then
                    Dim frm_MSG As New frm_Pub_MESSAGEBOX(frm_Ponuda_List_MsgBox_ImportToRacunNotAlowed, Enum_MessageBox.MSG_ERROR)
                    frm_MSG.ShowDialog()
                    Exit Sub
                End If


                Dim Form_MSG As New frm_Pub_MESSAGEBOX(frm_Ponuda_List_MsgBox_AskImportToRacun, Enum_MessageBox.MSG_QUESTION)
                Form_MSG.ShowDialog()

                Me.Refresh() : Application.DoEvents()

                If Form_MSG.DialogResult = Windows.Forms.DialogResult.OK Then

                    Dim SelectedOrder_ID As Integer
                    SelectedOrder_ID = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("pnz_id_pk").Value)
                    ' The full record is loaded by ID into SelPonudaObj before the result is set,
                    ' so it is ready by the time the modal form closes.
                    SelPonudaObj = var_DatabaseObject.Management_Get_PONUDA_BY_ID(SelectedOrder_ID)
                    ' Setting DialogResult to Retry closes the modal form with a result different
                    ' from OK and Cancel, letting the code that showed it tell an import apart and
                    ' read SelPonudaObj.
                    Me.DialogResult = Windows.Forms.DialogResult.Retry

                End If

            Else
                Dim frm_MSG As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
            End If


        Catch ex As Exception
            ' A failure while loading the record shows the database error message and is logged;
            ' DialogResult is not set in that case, so the form stays open.
            Dim tmp_DBase_ERROR_MESSAGE As String = mod_public_Get_DBase_ErrorMessage(ex.ToString)
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(tmp_DBase_ERROR_MESSAGE, Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()

            mod_log_ErrorFileWrite("41121017" & vbNewLine & ex.ToString)
        End Try
    End Sub


End Class
