' Shows a list of documents from a cls_sklad_ZPC_List in a grid with three summed totals, and
' sends keyboard shortcuts and on-screen buttons to the same StartOption_ handlers. The
' constructor only styles controls and sets their texts. The caller must call SetData before any
' option that reads CurObj is used, because CurObj is set nowhere else. SetData binds Result_DView
' to the grid, and InitializeLayout then picks which columns are shown. Edit, view and renumber
' work on the active row or on the whole list through var_DatabaseObject. The print option
' dispatches on the index chosen in a selection dialog, and every handler logs exceptions with its
' own code.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frm_Skladiste_ZPC_List
    ''' <summary>
    ''' Holds the list last passed to SetData and is Nothing before that call. Print, export,
    ''' renumber and SetData's labels all dereference it, and renumbering also reads its DateStart,
    ''' DateEnd and IsAll to reload the same query.
    ''' </summary>
    Public CurObj As cls_sklad_ZPC_List

#Region "INIT_FUNCTIONS"
    ''' <summary>
    ''' Styling runs before the static texts are set. Both run inside one Try, so an exception in
    ''' Display_GUI also skips the texts and the border choice.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            Me.InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Call Me.Display_GUI()
            Call Me.SetAllStaticStrings()

            ' With the toolbar setting on, the form keeps a fixed single border. Otherwise it is
            ' borderless and can only be closed through its own keys or buttons.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109600" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' F6 edits, F3 renumbers, F7 prints, Enter views the active row and Escape cancels. On a form
    ''' shown with ShowDialog, setting DialogResult closes it and returns that value to the caller.
    ''' </summary>
    Private Sub frm_Skladiste_ZPC_List_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F6 Then
                Me.StartOption_IZMJENA()
            ElseIf e.KeyCode = Keys.F3 Then
                Call StartOption_PRENUMERACIJA_ZAPISNIKA()
            ElseIf e.KeyCode = Keys.F7 Then
                Call Me.StartOption_TISAK()
            ElseIf e.KeyCode = Keys.Return Then
                Me.StartOption_PREGLED_PODATAKA()
            ElseIf e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109601" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Texts come from shared string variables, so the window title and the headline label always
    ''' show the same text.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_Sklad_List_ZPC_MainLabel
            Me.lbl_main.Text = frm_Sklad_List_ZPC_MainLabel

            Me.lbl_Stat1.Text = str_PT_ZADUZENJE_VPC
            Me.lbl_Stat2.Text = str_PT_ZADUZENJE_PDV
            Me.lbl_Stat3.Text = str_PT_ZADUZENJE_MPC
            Me.lab_F_options.Text = frm_Sklad_List_ZPC_Foption

            Me.UltraButton_Tisak.Text = str_Btn_ISPIS
            Me.UltraButton_Ispravak.Text = str_Btn_ISPRAVAK
            Me.UltraButton_PregledPodataka.Text = str_btn_PREGLED_PODATAKA
            Me.UltraButton_Prenumeracija.Text = str_Btn_PRENUMERACIJA_ZAPISNIKA
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109602" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "SET_DATA"
    ''' <summary>
    ''' Replaces the bound list and refreshes every label from it. The renumber option calls it
    ''' again with a freshly loaded list, so it must stay safe to call repeatedly.
    ''' </summary>
    Public Sub SetData(ByVal InObj As cls_sklad_ZPC_List)
        Try
            Me.CurObj = InObj

            ' A dated list shows its range in dd.MM.yyyy form, and a list of all documents shows a
            ' fixed text instead.
            If Me.CurObj.IsAll = False Then
                Me.lbl_period.Text = str_RAZDOBLJE & " " & Me.CurObj.DateStart.ToString("dd.MM.yyyy") & " - " & Me.CurObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                Me.lbl_period.Text = str_SVI_DOKUMENTI
            End If

            ' The count is taken from the bound view (Result_DView), not from Result_DTable, which
            ' the renumber option reads.
            Me.lbl_nr.Text = frm_Sklad_List_ZPC_NrOf_Static & " " & Me.CurObj.Result_DView.Count

            ' The pattern groups thousands and forces two decimals with the current culture's
            ' separators, so 1234567.5 gives 1,234,567.50 under comma grouping and 0 gives 0.00.
            Me.lbl_zaduzenje_VPC.Text = Me.CurObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            Me.lbl_zaduzenje_PDV.Text = Me.CurObj.Count_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_zaduzenje_MPC.Text = Me.CurObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00")

            ' Rebinding makes the grid rebuild its columns, so InitializeLayout runs again and
            ' reapplies the column setup. Selecting the last row only happens after the new rows
            ' are bound.
            Me.UltraGrid_Main.DataSource = Me.CurObj.Result_DView
            Call mod_ultra_grid_SelectRow_Last(Me.UltraGrid_Main)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109603" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "GUI"
    ''' <summary>
    ''' Applies the shared skin to labels, grid and buttons, then shows or hides controls by program
    ''' type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Call SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_nr)
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat3)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_VPC)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_MPC)

            Call SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PregledPodataka)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Ispravak)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Prenumeracija)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' In the PC program type the grid fills the form, both button panels are hidden, and
            ' the F-key hint label is shown instead. Every other type shows the buttons and hides
            ' the hint label.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_PregledPodataka.Visible = False
                Me.UltraButton_Prenumeracija.Visible = False
                Me.UltraButton_Ispravak.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False
                Me.lab_F_options.Visible = True
            Else

                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_PregledPodataka.Visible = True
                Me.UltraButton_Prenumeracija.Visible = True
                Me.UltraButton_Ispravak.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True
                Me.lab_F_options.Visible = False
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109604" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the panel height into four equal buttons separated by var_RazmakIzmedjuBotuna. For
    ''' example, height 200 and spacing 5 give (200-15)/4 = 46.25, which CInt rounds to 46. The tops
    ''' are then 0, 51, 102 and 153.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim rows As Integer = 4
            Dim H_Main As Integer = Me.Panel_Buttons_UpDown.Height
            Dim H_Button As Integer = CInt(((H_Main) - ((rows - 1) * var_RazmakIzmedjuBotuna)) / rows)

            Me.UltraButton_page_up.Height = H_Button
            Me.UltraButton_up.Height = H_Button
            Me.UltraButton_down.Height = H_Button
            Me.UltraButton_page_down.Height = H_Button

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, H_Button + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * H_Button + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * H_Button + 3 * var_RazmakIzmedjuBotuna)
            ' The last button takes whatever height is left, so rounding never leaves a gap or
            ' overflows the panel. In the example above it gets 200-153 = 47.
            Me.UltraButton_page_down.Height = H_Main - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109605" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same scheme as the vertical panel but across the width with five buttons, and H_Button here
    ''' holds a width. Width 503 and spacing 5 give (503-20)/5 = 96.6, so each button is 97 wide.
    ''' The X positions are then 0, 102, 204, 306 and 408.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim rows As Integer = 5
            Dim W_Main As Integer = Me.Panel_Bottom_Buttons.Width
            Dim H_Main As Integer = Me.Panel_Bottom_Buttons.Height
            Dim H_Button As Integer = CInt(((W_Main) - ((rows - 1) * var_RazmakIzmedjuBotuna)) / rows)

            Me.UltraButton_Prenumeracija.Width = H_Button
            Me.UltraButton_PregledPodataka.Width = H_Button
            Me.UltraButton_Ispravak.Width = H_Button
            Me.UltraButton_Tisak.Width = H_Button
            Me.UltraButton_Cancel.Width = H_Button

            Me.UltraButton_Prenumeracija.Location = New Point(0, Me.UltraButton_Prenumeracija.Location.Y)
            Me.UltraButton_PregledPodataka.Location = New Point(H_Button + var_RazmakIzmedjuBotuna, Me.UltraButton_PregledPodataka.Location.Y)
            Me.UltraButton_Ispravak.Location = New Point(2 * H_Button + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_Ispravak.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(3 * H_Button + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(4 * H_Button + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)
            ' The Cancel button is trimmed or stretched to the panel's right edge. In the example
            ' above it ends at 503-408 = 95 wide, absorbing the rounding.
            Me.UltraButton_Cancel.Width = W_Main - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109885" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "UII_EVENTS"
    ''' <summary>
    ''' Marks the newly activated row as selected so the highlight follows keyboard and button
    ''' navigation.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109609" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Every column is first hidden and made read-only, so only the seven columns named below
    ''' appear. Any new column in the data source stays invisible unless it is added here.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            ' Hides the band caption but keeps the column headers.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Widths are passed as strings (70 & ""), and the last argument runs from 0 to 6 in
            ' the order listed. The amount columns use N2 for two decimals and are right-aligned.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_broj", str_GridHeader_ZPC_BROJ, "", 70 & "", HAlign.Left, HAlign.Left, 0)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_nadnevak", str_GridHeader_VRIJEME_ZPC, "dd.MM.yyyy HH:mm", 140 & "", HAlign.Left, HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pr_sys_broj", str_GridHeader_DOKUMENT, "", 90 & "", HAlign.Left, HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_description", frm_Sklad_List_ZPC_INFO, "", 150 & "", HAlign.Left, HAlign.Left, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_zaduzenje_vpc", str_GridHeader_ZADUZENJE_VPC, "N2", 110 & "", HAlign.Right, HAlign.Right, 4)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_zaduzenje_pdv", str_GridHeader_ZADUZENJE_PDV, "N2", 110 & "", HAlign.Right, HAlign.Right, 5)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "pcz_zaduzenje_mpc", str_GridHeader_ZADUZENJE_MPC, "N2", 110 & "", HAlign.Right, HAlign.Right, 6)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109610" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Handles all four navigation buttons. The helper receives the button's Name, so renaming
    ''' these buttons in the designer changes what is passed to it.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_down.Click, UltraButton_up.Click
        Try
            Dim MyButt As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, MyButt.Name)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109611" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each button handler below only forwards to the matching StartOption_ method, so buttons and
    ''' keys behave the same.
    ''' </summary>
    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_Tisak.Click
        Try
            Call StartOption_TISAK()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109612" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_PregledPodataka_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_PregledPodataka.Click
        Try
            Call StartOption_PREGLED_PODATAKA()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109613" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Prenumeracija_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_Prenumeracija.Click
        Try
            Call StartOption_PRENUMERACIJA_ZAPISNIKA()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109613" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Private Sub UltraButton_Ispravak_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_Ispravak.Click
        Try
            Call Me.StartOption_IZMJENA()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109614" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same result as Escape: the form closes with Cancel.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109615" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "OPTIONS_FUNCTIONS"
    ''' <summary>
    ''' Works only with an active row and after the user confirms. It asks the database to put the
    ''' document into write mode and, if that succeeds, closes this form with Retry, leaving the
    ''' actual edit to the caller.
    ''' </summary>
    Public Sub StartOption_IZMJENA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim MyBox As New frm_Pub_MESSAGEBOX(frm_Sklad_List_ZPC_MsgBox_ISPRAVAK, Enum_MessageBox.MSG_QUESTION)
                MyBox.ShowDialog()

                If MyBox.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim CurRow As UltraGridRow = Me.UltraGrid_Main.ActiveRow
                    ' All three values are read before the database call, so the activity log
                    ' below describes the row that was selected.
                    Dim ID_DOCUMENT As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("pcz_id_pk").Value)
                    Dim ID_BROJ_ZPC As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("pcz_broj").Value)
                    Dim REAL_VALUE_MPC As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(CurRow.Cells("pcz_zaduzenje_mpc").Value)
                    Dim StartOfOption As Integer = var_DatabaseObject.DBase_Skladiste_Set_ZPC_WRITE_MODE(ID_DOCUMENT)

                    ' Only a return value of 1 counts as success, and any other value shows the
                    ' error box while the form stays open. The activity is logged after
                    ' DialogResult is set, which is fine because the form only closes after this
                    ' handler returns.
                    If StartOfOption = 1 Then
                        Me.DialogResult = Windows.Forms.DialogResult.Retry
                        Call mod_activity_INSERT_ACTIVITY("Izmjena ZPC Dokumenta", "Broj ZPC: " & ID_BROJ_ZPC & ", Zaduženje MPC: " & " " & REAL_VALUE_MPC.ToString("####,##0.00"))
                    Else
                        Dim MyBox2 As New frm_Pub_MESSAGEBOX(frm_Sklad_List_ZPC_MsgBox_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                        MyBox2.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The option methods show the full exception text to the user, as well as writing it
            ' to the error log.
            Dim NewMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            NewMsg.ShowDialog()
            Call mod_log_ErrorFileWrite("556109616" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the complete document by its key and opens the item form read-only, with its exit
    ''' message set for leaving without saving. Nothing is reloaded afterwards because nothing can
    ''' be changed there.
    ''' </summary>
    Public Sub StartOption_PREGLED_PODATAKA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing = False Then
                Dim CurRow As UltraGridRow = Me.UltraGrid_Main.ActiveRow
                Dim ID_DOCUMENT As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(CurRow.Cells("pcz_id_pk").Value)
                Dim MyDocument As New cls_sklad_ZPC_Item
                ' The empty object created above is replaced by the one returned from the
                ' database.
                MyDocument = var_DatabaseObject.DBase_Skladiste_Get_ZPC_BY_ID(ID_DOCUMENT)

                Dim Myform As New frm_Skladiste_ZPC_Item
                Myform.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                Call Myform.SetData(MyDocument, Enum_DialogMode.VIEW_READONLY)

                Myform.ShowDialog()
            End If
        Catch ex As Exception
            Dim NewMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            NewMsg.ShowDialog()
            Call mod_log_ErrorFileWrite("556109617" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites Broj for every document in the current list, numbering from 1 in date order, then
    ''' reloads the list. An empty grid stops the option with an error message.
    ''' </summary>
    Public Sub StartOption_PRENUMERACIJA_ZAPISNIKA()
        Try
            If Me.UltraGrid_Main.Rows.Count <> 0 Then
                Dim MyBoxRevert As New frm_Pub_MESSAGEBOX(frm_Sklad_List_ZPC_MsgBox_ASK_PRENUMERACIJA, Enum_MessageBox.MSG_QUESTION)
                MyBoxRevert.ShowDialog()

                If MyBoxRevert.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Copy gives an independent table with the same rows, so sorting it does not
                    ' reorder the view bound to the grid.
                    Dim MyDataTable As DataTable = Me.CurObj.Result_DTable.Copy
                    Dim MyDataView As DataView = MyDataTable.DefaultView
                    ' Ascending by pcz_nadnevak. For example, documents dated the 3rd, 1st and 2nd
                    ' of a month get Broj 3, 1 and 2.
                    MyDataView.Sort = "pcz_nadnevak"

                    Dim MyRowView As DataRowView
                    Dim Index As Integer = 1

                    For Each MyRowView In MyDataView
                        Dim id_ZpcObj As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(MyRowView.Item("pcz_id_pk"))
                        ' Each document is fetched whole by its key and written back with only its
                        ' number changed, so each row costs one read and one update.
                        Dim NewDoc_ZPC As cls_sklad_ZPC_Item = var_DatabaseObject.DBase_Skladiste_Get_ZPC_BY_ID(id_ZpcObj)
                        NewDoc_ZPC.Broj = Index
                        Call var_DatabaseObject.DBase_Skladiste_Update_ZPC(NewDoc_ZPC)

                        Index += 1
                    Next

                    ' The list is re-queried with the same range and IsAll flag and passed through
                    ' SetData, so the grid and the totals show the new numbers.
                    Dim CurList As cls_sklad_ZPC_List = var_DatabaseObject.DBase_Skladiste_Get_ZPC_LIST(Me.CurObj.DateStart, Me.CurObj.DateEnd, Me.CurObj.IsAll)
                    Call Me.SetData(CurList)

                End If
            Else
                Dim ERR_Message As New frm_Pub_MESSAGEBOX(frm_Sklad_List_ZPC_MsgBox_ACTION_STOPPED_LIST_EMPTY, Enum_MessageBox.MSG_ERROR)
                ERR_Message.ShowDialog()
            End If
        Catch ex As Exception
            Dim NewMsg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            NewMsg.ShowDialog()
            Call mod_log_ErrorFileWrite("556176717" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "PRINT_OPTIONS"
    ''' <summary>
    ''' Shows the output choice dialog and runs one of five outputs from its index. Any other index,
    ''' such as closing the dialog without choosing, does nothing.
    ''' </summary>
    Public Sub StartOption_TISAK()
        Try
            Dim FORM_PRINT_SELECT As New frm_Pub_PRINT_SELECT
            FORM_PRINT_SELECT.ShowDialog()
            ' Repaints this form and processes pending messages, so the closed dialog leaves no
            ' artefacts while the chosen output runs.
            Me.Refresh()
            Call System.Windows.Forms.Application.DoEvents()

            Select Case FORM_PRINT_SELECT.v_Selected_Index
                Case Is = 1
                    Call Me.StartOption_PRINT_POS()
                Case Is = 2
                    Call Me.StartOption_PRINT_A4()
                Case Is = 3
                    Call StartOption_CREATE_PDF()
                Case Is = 4
                    Call StartOption_CREATE_EXCEL()
                Case Is = 5
                    Call StartOption_EMAIL_SEND()
            End Select
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109618" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_POS()
        Try

            ' The POS print form gets the configured POS printer and the grand total, and the
            ' whole list is passed as the print object.
            Dim MyFormPrint As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.CurObj.Count_Zaduzenje_UKUPNO)
            MyFormPrint.SetPrintObjectAndIndex(Me.CurObj, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC)

            MyFormPrint.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109619" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_A4()
        Try
            Dim FormPrintA4 As New frm_Pub_PRINT_A4
            ' The A4 form is given the list and print index before it is shown.
            Call FormPrintA4.StartPrint(Me.CurObj, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC)
            FormPrintA4.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("556109620" & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the report name from the two trimmed fiscal settings joined by an underscore, then
    ''' the list title. A dated list also gets its range as dd.MM.yyyy-dd.MM.yyyy, so values "P1 "
    ''' and "2" start the name with "P1_2 ".
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try
            Dim DisplayReportName As String

            If Me.CurObj.IsAll = False Then
                DisplayReportName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim() & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim() & " " & str_Report_Title_LISTA_ZPC & " " & Me.CurObj.DateStart.ToString("dd.MM.yyyy") & "-" & Me.CurObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                DisplayReportName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim() & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim() & " " & str_Report_Title_LISTA_ZPC
            End If

            Call mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC, DisplayReportName, Me.CurObj)
        Catch ex As Exception
            ' The output methods show only the exception message to the user, unlike the option
            ' methods above, which show the full text.
            Dim MyError As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MyError.ShowDialog()
            Call mod_log_ErrorFileWrite("556109621" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_CREATE_EXCEL()
        Try
            Dim DisplayReportName As String

            If Me.CurObj.IsAll = False Then
                DisplayReportName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim() & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim() & " " & str_Report_Title_LISTA_ZPC & " " & Me.CurObj.DateStart.ToString("dd.MM.yyyy") & "-" & Me.CurObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                DisplayReportName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim() & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim() & " " & str_Report_Title_LISTA_ZPC
            End If

            ' Same name rules as the PDF option. The grid is passed as well as the list.
            Call mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC, DisplayReportName, Me.CurObj, Me.UltraGrid_Main)
        Catch ex As Exception
            Dim MyError As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MyError.ShowDialog()
            Call mod_log_ErrorFileWrite("556109622" & vbNewLine & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Same name rules as the PDF and Excel options, and the list is handed to the email helper.
    ''' </summary>
    Public Sub StartOption_EMAIL_SEND()
        Try
            Dim DisplayReportName As String

            If Me.CurObj.IsAll = False Then
                DisplayReportName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim() & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim() & " " & str_Report_Title_LISTA_ZPC & " " & Me.CurObj.DateStart.ToString("dd.MM.yyyy") & "-" & Me.CurObj.DateEnd.ToString("dd.MM.yyyy")
            Else
                DisplayReportName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim() & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim() & " " & str_Report_Title_LISTA_ZPC
            End If

            Call mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_ZPC, DisplayReportName, Me.CurObj)
        Catch ex As Exception
            Dim MyError As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            MyError.ShowDialog()
            Call mod_log_ErrorFileWrite("556109623" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
