' Shows the orders held by a cls_sklad_NARUDZBENICA_List in an Infragistics grid and lets the user
' act on the active row, either with function keys or with on-screen buttons. The caller
' constructs the form, which styles the controls and picks the border, then calls SetData to bind
' the sorted view before showing it, and Load then scrolls to the last row. Each action talks to
' var_DatabaseObject and reports back only through DialogResult and the SelNarudzbenica and
' NeproknjizenaPrimkaObj fields. Every method catches all exceptions and writes them to the error
' log with its own code, so no failure reaches the caller.
Option Explicit On
Option Compare Binary

Imports Infragistics.Win.UltraWinGrid

Public Class frm_Skladiste_NARUDZBENICA_List

    ''' <summary>
    ''' Set by SetData; SetData and the grid binding depend on it, so using the form before SetData
    ''' leaves the grid empty and only logged errors.
    ''' </summary>
    Public CurObj As cls_sklad_NARUDZBENICA_List
    ''' <summary>
    ''' Filled only when the receipt-creation action passes its check, just before DialogResult
    ''' becomes Ignore, so a caller should read it only after that result.
    ''' </summary>
    Public SelNarudzbenica As cls_sklad_NARUDZBENICA_Item
    ''' <summary>
    ''' Holds whatever DBase_Skladiste_Get_PRIMKA_INIT returned on the last receipt-creation
    ''' attempt, kept even when the attempt was refused.
    ''' </summary>
    Public NeproknjizenaPrimkaObj As cls_sklad_PRIMKA_Item
    '------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub New()
        ' Display_GUI must run after InitializeComponent, because it styles and hides controls
        ' that only exist once the designer code has created them.
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()

            ' With the toolbar setting on, the form keeps a fixed single border; otherwise it is
            ' borderless.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' The constructor swallows and logs its own errors, so a styling failure still returns
            ' a usable form.
            Call mod_log_ErrorFileWrite("10565000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub frm_Skladiste_Narudzbenica_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The grid is already bound by this point only if SetData was called before the form was
        ' shown; otherwise there are no rows to scroll to.
        Try
            Call Me.SetAllStaticStrings()

            ' BeginUpdate stops repainting while the grid jumps, DoEvents lets pending window
            ' messages finish first, and LastRowInGrid then activates the final row, which after
            ' the nz_broj sort is the highest number.
            Me.UltraGrid_Main.BeginUpdate()
            System.Windows.Forms.Application.DoEvents()
            Me.UltraGrid_Main.PerformAction(UltraGridAction.LastRowInGrid)
            Me.UltraGrid_Main.EndUpdate()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub frm_Skladiste_Narudzbenica_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Each key maps to the same StartOption method as its on-screen button, so in PC mode,
        ' where the buttons are hidden, the keys are the only way to reach the actions.
        Try
            'F2 - DUPLICIRANJE
            If e.KeyCode = System.Windows.Forms.Keys.F2 Then
                Call Me.StartOption_DUPLICIRAJ()

            ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 Then
                Call Me.StartOption_KREIRAJ_PRIMKU()

                'F6 - ISPRAVAK
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F6 Then
                Call Me.StartOption_ISPRAVAK()

                'F7 - ISPIS
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F7 Then
                Call Me.StartOption_TISAK()

            ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then
                Call Me.StartOption_DETALJI()

            ElseIf e.KeyCode = System.Windows.Forms.Keys.Escape Then
                ' When the form is shown modally, setting DialogResult closes it; Cancel tells the
                ' caller that nothing was done.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub SetAllStaticStrings()
        ' Only copies text constants into the caption, labels and buttons; it is called from Load,
        ' so any change to those constants appears the next time the form opens.
        Try
            Me.Text = frm_Narudzbenice_List_LblMain
            Me.lbl_main.Text = frm_Narudzbenice_List_LblMain

            Me.UltraButton_Ispravak.Text = str_Btn_ISPRAVAK
            Me.UltraButton_Detalji.Text = str_Btn_DETALJI
            Me.UltraButton_Dupliciraj.Text = str_Btn_DUPLICIRAJ
            Me.UltraButton_KreirajPrimku.Text = str_Btn_KREIRAJ_PRIMKU
            Me.UltraButton_Tisak.Text = str_Btn_ISPIS

            Me.lbl_F_opt_1.Text = frm_Narudzbenice_List_Fopt_1
            Me.lbl_F_opt_2.Text = frm_Narudzbenice_List_Fopt_2

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub SetData(ByVal InObj As cls_sklad_NARUDZBENICA_List)
        ' The Sort is set on the view before it becomes the DataSource, so the grid shows the rows
        ' already ordered by nz_broj.
        Try
            Me.CurObj = InObj
            CurObj.NarudzbeniceDView.Sort = "nz_broj"
            Me.UltraGrid_Main.DataSource = Me.CurObj.NarudzbeniceDView

            ' Both dates use the fixed dd.MM.yyyy pattern, so the period label does not follow the
            ' machine's regional date format.
            Me.lbl_period.Text = str_RAZDOBLJE & " " & CurObj.DateStart.ToString("dd.MM.yyyy") & " - " & CurObj.DateEnd.ToString("dd.MM.yyyy")
            ' Rows.Count is read after binding, so the caption shows the number of rows in the
            ' bound view, for example 0 when the period has no orders.
            Me.UltraGrid_Main.Text = frm_Narudzbenice_List_GridCaption_ItemNr & " " & CStr(Me.UltraGrid_Main.Rows.Count)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Display_GUI()
        ' The program type decides the layout: PC builds rely on the keyboard and the F-key hint
        ' labels, while other builds get large touch buttons and hide the hints.
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_period)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_1)
            Call mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_2)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Ispravak)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Detalji)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Dupliciraj)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_KreirajPrimku)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' In PC mode the grid is docked to fill the form and both button panels are hidden, so
            ' the resize handlers below have nothing visible to lay out.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                Me.UltraGrid_Main.Dock = DockStyle.Fill
                Me.Panel_Buttons_UpDown.Visible = False

                Me.Panel_Bottom_Buttons.Visible = False
                Me.UltraButton_Ispravak.Visible = False
                Me.UltraButton_Detalji.Visible = False
                Me.UltraButton_Dupliciraj.Visible = False
                Me.UltraButton_KreirajPrimku.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lbl_F_opt_1.Visible = True
                Me.lbl_F_opt_2.Visible = True
            Else
                ' This branch makes the buttons visible but does not touch the two panels, so
                ' their visibility here comes from the designer settings.
                Me.UltraButton_Ispravak.Visible = True
                Me.UltraButton_Detalji.Visible = True
                Me.UltraButton_Dupliciraj.Visible = True
                Me.UltraButton_KreirajPrimku.Visible = True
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
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        ' Splits the panel height among four stacked buttons with a fixed gap between neighbours.
        Try
            Dim NumOfButtons As Integer = 4
            Dim PanelHeight As Integer = Me.Panel_Buttons_UpDown.Height
            ' The "/" gives a Double and CInt rounds it to the nearest integer, halves to even.
            ' With a height of 400 and a gap of, say, 10, (400 - 3*10) / 4 = 92.5 becomes 92.
            Dim VisotinaBotuna As Integer = CInt(((PanelHeight - ((NumOfButtons - 1) * var_RazmakIzmedjuBotuna))) / NumOfButtons)

            Me.UltraButton_page_up.Height = VisotinaBotuna
            Me.UltraButton_up.Height = VisotinaBotuna
            Me.UltraButton_down.Height = VisotinaBotuna
            Me.UltraButton_page_down.Height = VisotinaBotuna

            ' Move the buttons to corresponding positions
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            ' Each button sits one height plus one gap below the previous one; with a height of 92
            ' and a gap of 10 the tops are 0, 102, 204 and 306.
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, VisotinaBotuna + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * VisotinaBotuna + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * VisotinaBotuna + 3 * var_RazmakIzmedjuBotuna)
            ' The last button is stretched to the panel's bottom edge to absorb the rounding, so
            ' in the example it becomes 400 - 306 = 94 high instead of 92.
            Me.UltraButton_page_down.Height = PanelHeight - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565006" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        ' The same layout as the vertical panel, but horizontal across six buttons; the
        ' left-to-right order is Detalji, Ispravak, Dupliciraj, KreirajPrimku, Tisak, Cancel.
        Try
            Dim NumOfButtons As Integer = 6
            Dim PanelWidth As Integer = Me.Panel_Bottom_Buttons.Width
            ' With a width of 700 and a gap of 10, (700 - 5*10) / 6 = 108.33 rounds to 108, giving
            ' left edges 0, 118, 236, 354, 472 and 590.
            Dim SirinaBotuna As Integer = CInt(((PanelWidth - ((NumOfButtons - 1) * var_RazmakIzmedjuBotuna))) / NumOfButtons)

            Me.UltraButton_Ispravak.Width = SirinaBotuna
            Me.UltraButton_Detalji.Width = SirinaBotuna
            Me.UltraButton_Dupliciraj.Width = SirinaBotuna
            Me.UltraButton_KreirajPrimku.Width = SirinaBotuna
            Me.UltraButton_Tisak.Width = SirinaBotuna
            Me.UltraButton_Cancel.Width = SirinaBotuna

            ' Move the buttons to corresponding positions
            Me.UltraButton_Detalji.Location = New Point(0, Me.UltraButton_Detalji.Location.Y)
            Me.UltraButton_Ispravak.Location = New Point(SirinaBotuna + var_RazmakIzmedjuBotuna, Me.UltraButton_Ispravak.Location.Y)
            Me.UltraButton_Dupliciraj.Location = New Point(2 * SirinaBotuna + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_Dupliciraj.Location.Y)
            Me.UltraButton_KreirajPrimku.Location = New Point(3 * SirinaBotuna + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_KreirajPrimku.Location.Y)
            Me.UltraButton_Tisak.Location = New Point(4 * SirinaBotuna + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(5 * SirinaBotuna + 5 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)
            ' Cancel takes the remaining width up to the right edge, 700 - 590 = 110 in the
            ' example, so the row always ends exactly at the panel border.
            Me.UltraButton_Cancel.Width = PanelWidth - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565007" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selects whatever row became active, so the highlight follows keyboard and button
            ' navigation; if there is no active row, the resulting exception is only logged.
            Me.UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565008" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Every column is first reset by the helper, and then only the five columns below are
            ' given headers, widths, formats and positions, so a new column added to the view
            ' needs its own line here to be laid out.
            Call mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)
            Me.UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 12

            ' move columns to desired positions
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "nz_broj", str_GridHeader_BROJ, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The last argument is the column's position, 0 to 4, matching the order of these
            ' calls; the date column uses the same dd.MM.yyyy pattern as the period label.
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "nz_nadnevak", str_GridHeader_NADNEVAK, "dd.MM.yyyy", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 150, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "nz_napomena", str_GridHeader_NAPOMENA, "", 180, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            Call mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "nz_flag", str_GridHeader_STATUS, "", 40, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565009" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click, UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click
        Try
            ' The helper receives the button's Name, so renaming one of the four navigation
            ' buttons changes the text it is given.
            Dim ActionBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
            Call mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, ActionBtn.Name)
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565010" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Dupliciraj.Click, UltraButton_KreirajPrimku.Click, UltraButton_Ispravak.Click, UltraButton_Detalji.Click, UltraButton_Tisak.Click, UltraButton_Cancel.Click
        Try
            Dim ActionBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

            ' Dispatch is by the control's Name string and there is no Case Else, so a renamed
            ' button silently does nothing when clicked.
            Select Case ActionBtn.Name
                Case "UltraButton_Dupliciraj"
                    Call Me.StartOption_DUPLICIRAJ()

                Case "UltraButton_KreirajPrimku"
                    Call Me.StartOption_KREIRAJ_PRIMKU()

                Case "UltraButton_Ispravak"
                    Call Me.StartOption_ISPRAVAK()

                Case "UltraButton_Detalji"
                    Call Me.StartOption_DETALJI()

                Case "UltraButton_Tisak"
                    Call Me.StartOption_TISAK()

                    'CUSTOM
                Case "UltraButton_Cancel"
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565011" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------
    'SVE OPCIJE
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_DUPLICIRAJ()
        ' Every row action below first checks ActiveRow and does nothing when the grid is empty or
        ' no row is active.
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then

                Dim MyMsgObj As New frm_Pub_MESSAGEBOX(frm_Narudzbenice_List_MsgBox_DUPLICIRANJE, Enum_MessageBox.MSG_QUESTION)
                ' The question box is disposed only after its result has been saved in MsgResult;
                ' anything other than OK abandons the copy.
                Dim MsgResult As Windows.Forms.DialogResult = MyMsgObj.ShowDialog()
                MyMsgObj.Dispose()
                If MsgResult <> Windows.Forms.DialogResult.OK Then Exit Sub

                Dim SelItemID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("nz_id_pk").Value)

                ' Copying goes ahead only when the INIT lookup returns an item whose ID is -1; any
                ' other ID shows the error box and nothing is inserted.
                Dim NewEmptyObj As cls_sklad_NARUDZBENICA_Item = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_INIT
                If NewEmptyObj.ID = -1 Then
                    ' The source record is loaded fresh from the database by nz_id_pk rather than
                    ' taken from the grid row, so the copy carries every field the record holds.
                    Dim PopulatedDataObj_COPY As cls_sklad_NARUDZBENICA_Item = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_BY_ID(SelItemID)

                    PopulatedDataObj_COPY.ID = -1 'IMPORTANT!!
                    PopulatedDataObj_COPY.Broj = -1 'IMPORTANT!!
                    ' The copy is dated today at midnight, because the DateTime is built from
                    ' year, month and day only, and its Proknjizeno flag is cleared whatever the
                    ' source had.
                    PopulatedDataObj_COPY.Nadnevak = New DateTime(Now.Year, Now.Month, Now.Day)
                    PopulatedDataObj_COPY.Proknjizeno = False

                    PopulatedDataObj_COPY = var_DatabaseObject.DBase_Skladiste_Insert_NARUDZBENICA(PopulatedDataObj_COPY)

                    ' Retry is set only after the insert returns; this is the same result the edit
                    ' action returns, so a caller cannot tell the two apart by DialogResult alone.
                    Me.DialogResult = Windows.Forms.DialogResult.Retry

                Else
                    Dim UserMessageDialog As New frm_Pub_MESSAGEBOX(frm_Narudzbenice_List_MsgBox_DUPLICIRANJE_NOT_OK, Enum_MessageBox.MSG_ERROR)
                    UserMessageDialog.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_KREIRAJ_PRIMKU()
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then

                Dim MyMsgObj As New frm_Pub_MESSAGEBOX(frm_Narudzbenice_List_MsgBox_KREIRANJE_PRIMKE_IZ_NARUDZBENICE, Enum_MessageBox.MSG_QUESTION)
                MyMsgObj.ShowDialog()
                ' Reading MyMsgObj.DialogResult after ShowDialog gives the same value the call
                ' returned; only OK continues.
                If MyMsgObj.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

                Dim SelItemID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("nz_id_pk").Value)

                'ako postoji neka neproknjizena primka tada onemoguci kreiranje nove primke
                'provjera POSLOVNA LOGIKA
                Me.NeproknjizenaPrimkaObj = var_DatabaseObject.DBase_Skladiste_Get_PRIMKA_INIT
                ' The field is assigned before the test, so after a refusal it still holds the
                ' item that caused it.
                If Me.NeproknjizenaPrimkaObj.ID = -1 Then

                    'ACTIVE ROW
                    Me.SelNarudzbenica = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_BY_ID(SelItemID)
                    ' Ignore is the only result in this form that comes with SelNarudzbenica
                    ' filled, which is how a caller can tell this action apart from the others.
                    Me.DialogResult = Windows.Forms.DialogResult.Ignore

                Else
                    Dim UserMessageDialog As New frm_Pub_MESSAGEBOX(frm_Narudzbenice_List_MsgBox_KREIRANJE_PRIMKE_IZ_NARUDZBENICE_NOT_OK, Enum_MessageBox.MSG_ERROR)
                    UserMessageDialog.ShowDialog()
                End If
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_ISPRAVAK()
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then

                Dim MyMsgObj As New frm_Pub_MESSAGEBOX(frm_Narudzbenice_List_MsgBox_ISPRAVAK, Enum_MessageBox.MSG_QUESTION)
                MyMsgObj.ShowDialog()
                If MyMsgObj.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

                With UltraGrid_Main.ActiveRow
                    Dim SelItemID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("nz_id_pk").Value)
                    ' The database call returns a number, and only 1 counts as success; any other
                    ' value, including a failure encoded as another number, shows the error box
                    ' and leaves the form open.
                    Dim NewWriteModeID As Integer = var_DatabaseObject.DBase_Skladiste_Set_NARUDZBENICA_WRITE_MODE(SelItemID)

                    If NewWriteModeID = 1 Then
                        ' Retry closes the form once the record is in write mode; the edit itself
                        ' is not done here.
                        Me.DialogResult = Windows.Forms.DialogResult.Retry

                    Else
                        Dim UserMessageDialog As New frm_Pub_MESSAGEBOX(frm_Narudzbenice_List_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                        UserMessageDialog.ShowDialog()
                    End If
                End With
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565013" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_DETALJI()
        Try
            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                ' The instance created here is replaced by the database load two lines down.
                Dim SelObj As New cls_sklad_NARUDZBENICA_Item

                Dim SelItemID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(Me.UltraGrid_Main.ActiveRow.Cells("nz_id_pk").Value)
                SelObj = var_DatabaseObject.DBase_Skladiste_Get_NARUDZBENICA_BY_ID(SelItemID)

                Dim FormItemView As New frm_Skladiste_NARUDZBENICA_Item
                ' The item form is opened read-only, and SetData is called before ShowDialog so
                ' the record is already loaded when it appears.
                FormItemView.enum_FormMode = Enum_DialogMode.VIEW_READONLY
                Call FormItemView.SetData(SelObj)
                FormItemView.ShowDialog()
                ' Dispose runs after the modal dialog closes, and this list's DialogResult is left
                ' untouched, so viewing details never closes the list.
                FormItemView.Dispose()
            End If

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("10565014" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_TISAK()
        Try
            ' Shows only a timed error box and changes no data or DialogResult, so F7 and the
            ' Tisak button leave the list open.
            Dim UserMessageDialog As New frm_Pub_MESSAGEBOX_TIMER("OPCIJA NIJE DOSTUPNA U OVOJ VERZIJI PROGRAMA!", Enum_MessageBox.MSG_ERROR)
            UserMessageDialog.ShowDialog()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("340065000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------------POS---------------------------------------------------------------------------------
    Public Sub StartOption_PRINT_POS()
        Try

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("340065001" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_PRINT_A4()
        Try

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("340065002" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------PDF---------------------------------------------------------------------------------
    Public Sub StartOption_CREATE_PDF()
        Try

        Catch ex As Exception
            ' Unlike the other handlers, this one shows ex.Message to the user as well as logging
            ' the full exception.
            Dim UserMessageDialog As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            UserMessageDialog.ShowDialog()
            Call mod_log_ErrorFileWrite("340065003" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_CREATE_EXCEL()
        Try

        Catch ex As Exception
            Dim UserMessageDialog As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            UserMessageDialog.ShowDialog()
            Call mod_log_ErrorFileWrite("340065004" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub StartOption_EMAIL_SEND()
        Try

        Catch ex As Exception
            Dim UserMessageDialog As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            UserMessageDialog.ShowDialog()
            Call mod_log_ErrorFileWrite("340065005" & vbNewLine & ex.ToString)
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------

End Class
