''' <summary>
''' Shows one warehouse order with its article lines in a grid and lets the user sort, add, change,
''' delete and date those lines, then book it, cancel it or keep it as a draft. The caller sets
''' enum_FormMode and then calls SetData, because loading, key handling, layout and closing all
''' branch on that mode. The grid is bound to Current_Obj.ArtikliList_DView, so grid edits change
''' the order's own rows. Function keys and touch buttons both lead to the same StartOption_
''' methods. Those methods set the NeedToSaveOnExit, NeedMsgBoxOnExit and IsFormDirty flags, which
''' FormClosing and StartOption_EXIT read to decide whether closing stores the order.
''' </summary>
Public Class frm_Skladiste_NARUDZBENICA_Item
    ''' <summary>
    ''' The order being shown. An ID of -1 means it is not yet in the database. After an insert it
    ''' is replaced by the object the insert returns, so later updates carry the new ID.
    ''' </summary>
    Public Current_Obj As cls_sklad_NARUDZBENICA_Item
    ''' <summary>
    ''' Read by KeyDown, FormClosing, SetAllStaticStrings, SetData and the bottom-panel layout. It
    ''' must be set before SetData is called and before the form loads. VIEW_READONLY gets the
    ''' viewing behaviour; key handling, closing and layout treat any other value as editing.
    ''' </summary>
    Public enum_FormMode As Enum_DialogMode

    ''' <summary>
    ''' StartOption_EXIT stores the order only while this and IsFormDirty are both True. PONISTI and
    ''' KNJIZENJE clear it after handling the database themselves, and every edit sets it again.
    ''' </summary>
    Public NeedToSaveOnExit As Boolean = True
    ''' <summary>
    ''' When False, FormClosing returns at once, without the question and without calling
    ''' StartOption_EXIT. PONISTI and KNJIZENJE clear it because they close the form with their own
    ''' result.
    ''' </summary>
    Public NeedMsgBoxOnExit As Boolean = True

    ''' <summary>
    ''' Article catalogue fetched on the first ADD_STAVKA and then kept for the life of the form.
    ''' Later adds reuse it and its extra IsSelected column without querying the database again.
    ''' </summary>
    Private ARTIKLIlist As cls_osn_ARTIKAL_List

    ' when user changes anything, set it to True
    Private IsFormDirty = False

    ' Set by StartOption_EXIT when storing the order failed, so the form stays open once.
    Private ExitSaveFailed As Boolean = False

    ''' <summary>
    ''' Display_GUI runs right after InitializeComponent because it styles the controls that call
    ''' creates. enum_FormMode is not yet set here, so texts that depend on the mode are filled in
    ''' later by Load and SetData.
    ''' </summary>
    Public Sub New()
        Try
            ' Ovaj poziv je potreban za dizajnera.
            InitializeComponent()
            Display_GUI()

            ' With the toolbar option on, the form keeps a fixed single border; otherwise it is
            ' shown without any border.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the caller has set enum_FormMode and, normally, called SetData, so the captions
    ''' and button layout match the mode.
    ''' </summary>
    Private Sub frm_Skladiste_Narudzbenica_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SetAllStaticStrings()
            ' Clears the change flag so that only actions the user takes after loading make
            ' closing store the order.
            IsFormDirty = False
            ' The Resize handler otherwise runs only when the panel changes size, so it is called
            ' here once to lay out the buttons for the current mode.
            Panel_Bottom_Buttons_Resize(Nothing, Nothing)
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Skladiste_Narudzbenica_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Read-only mode answers only F2, F7, F10, F11 and Escape. Edit mode answers F2, F4,
            ' F5, F6, F8, F9, F10, F11, F12 and Escape. The keys listed with empty bodies do
            ' nothing.
            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then

                ' in ReadOnly mode we need only numbers for our buttons
                Select Case e.KeyCode

                    Case Keys.F2 : StartOption_REDOSLIJED()
                    Case Keys.F10 : memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : memFrm_Calendar.ShowDialog()
                    ' Setting DialogResult on a modal form closes it, and the close passes through
                    ' FormClosing. In read-only mode that handler returns at once, so nothing is
                    ' asked or saved.
                    Case Keys.Escape : Me.DialogResult = Windows.Forms.DialogResult.Cancel

                    Case Keys.F7 : StartOption_PRINT()

                    ' void now
                    Case Keys.F8
                    Case Keys.F9
                End Select
            Else

                Select Case e.KeyCode

                    Case Keys.F2 : StartOption_REDOSLIJED()
                    Case Keys.F4 : StartOption_NADNEVAK()
                    Case Keys.F5 : StartOption_ADD_STAVKA()
                    Case Keys.F6 : StartOption_IZMJENA_KOLICINA()
                    Case Keys.F8 : StartOption_BRISI_STAVKU()
                    Case Keys.F10 : memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : memFrm_Calendar.ShowDialog()
                    Case Keys.F12 : StartOption_PONISTI()
                    Case Keys.F9 : StartOption_KNJIZENJE()

                    ' Closing with Cancel still passes through FormClosing, which asks the user
                    ' and may save the order, so Escape does not by itself discard changes.
                    Case Keys.Escape : Me.DialogResult = Windows.Forms.DialogResult.Cancel

                    ' void now
                    Case Keys.F3
                    Case Keys.F7

                End Select
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including the ones PONISTI and KNJIZENJE start; those have already
    ''' cleared NeedMsgBoxOnExit, so this handler returns early. In edit mode any answer other than
    ''' OK cancels the close and keeps the form open.
    ''' </summary>
    Private Sub frm_Skladiste_Narudzbenica_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then Exit Sub

            If Not NeedMsgBoxOnExit Then Exit Sub

            Dim FRM As New frm_Pub_MESSAGEBOX(frm_narudzbenica_msgBox_ExitAsk, Enum_MessageBox.MSG_QUESTION)
            FRM.ShowDialog()

            If FRM.DialogResult = Windows.Forms.DialogResult.OK Then
                ' A failed exit save keeps the form open once; if it fails again, the form closes.
                Dim FailedBefore As Boolean = ExitSaveFailed
                StartOption_EXIT()
                If ExitSaveFailed And Not FailedBefore Then e.Cancel = True
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every caption from the shared string globals. The main label has text only for
    ''' VIEW_READONLY and VIEW_EDIT; any other mode leaves it as the designer set it. The F-key hint
    ''' labels get the read-only texts or, for any other mode, the edit texts.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            Me.Text = frm_narudzbenica_Caption

            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY

                    lbl_main.Text = frm_narudzbenica_LblMain_PREGLED_NARUDZBENICE
                Case Enum_DialogMode.VIEW_EDIT

                    lbl_main.Text = frm_narudzbenica_LblMain_KREIRANJE_NARUDZBENICE
                Case Else

            End Select

            lbl_Stat_1.Text = str_PT_NADNEVAK_NARUDZBENICE
            lbl_Stat_2.Text = str_PT_BROJ_NARUDZBENICE
            lbl_Stat_3.Text = str_PT_NAPOMENA

            UltraButton_Napomena.Text = str_Btn_NAPOMENA
            UltraButton_BrisanjeStavke.Text = str_Btn_BrisanjeStavke
            UltraButton_IzmjenaKolicine.Text = str_Btn_IZMJENA_KOLICINE
            UltraButton_UpisStavke.Text = str_Btn_UnosStavke
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Nadnevak.Text = str_Btn_NADNEVAK
            UltraButton_Ponisti.Text = str_Btn_PONISTI_NARUDZBENICU
            UltraButton_Knjizenje.Text = str_Btn_KNJIZENJE_NARUDZBENICE

            If enum_FormMode = Enum_DialogMode.VIEW_READONLY Then
                lbl_F_opt_1.Text = frm_narudzbenica_F_opt_ReadOnly_1
                lbl_F_opt_2.Text = frm_narudzbenica_F_opt_ReadOnly_2
            Else
                lbl_F_opt_1.Text = frm_narudzbenica_F_opt_Edit_1
                lbl_F_opt_2.Text = frm_narudzbenica_F_opt_Edit_2
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the order to the form and must come after enum_FormMode is set, because it picks the
    ''' button set by mode. A mode other than the two handled here calls neither SetView method.
    ''' </summary>
    Public Sub SetData(InObj As cls_sklad_NARUDZBENICA_Item)
        Try
            Current_Obj = InObj

            ' A Date left at its default value has year 1, so an order without a date shows an
            ' empty label rather than 01.01.0001.
            If Current_Obj.Nadnevak.Year <> 1 Then
                lbl_nadnevak.Text = Current_Obj.Nadnevak.ToString("dd.MM.yyyy")
            Else
                lbl_nadnevak.Text = ""
            End If

            ' -1 marks an order with no number yet, so the label stays empty; any other number is
            ' shown through VB's implicit conversion to text.
            If Current_Obj.Broj <> -1 Then
                lbl_broj.Text = Current_Obj.Broj
            Else
                lbl_broj.Text = ""
            End If

            lbl_napomena.Text = Current_Obj.Napomena

            ' The grid shows the order's own DataView, so rows added, changed or deleted through
            ' the grid change Current_Obj directly, with no copying back. Binding also makes the
            ' UltraGrid raise InitializeLayout, which sets up the visible columns.
            UltraGrid_Main.DataSource = Current_Obj.ArtikliList_DView

            ' this must do 1. and 3. SetView
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY : SetView_READ_ONLY()
                Case Enum_DialogMode.VIEW_EDIT : SetView_EDIT()

            End Select

            ' config default sort //
            Current_Obj.SortBy_Index = 1
            ' Sort index 1 sorts by ar_sifra. Apply_GridListSort also writes SortBy_Description,
            ' which the header line then shows.
            Apply_GridListSort()

            Redisplay_GridHeader()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a two-line grid caption: the caption text, two spaces and the current row count, then
    ''' the sort description on a new line. For example, with 3 rows sorted by quantity it shows the
    ''' caption, "3", and below it the quantity sort text. It must run after every add, delete or
    ''' sort to stay current.
    ''' </summary>
    Public Sub Redisplay_GridHeader()
        Try
            Me.UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count & vbNewLine & Current_Obj.SortBy_Description
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("213344552315" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the four sort choices for the chooser dialog. Each SortIndex value, 1 to 4, must match
    ''' a Case in Apply_GridListSort, because StartOption_REDOSLIJED copies the chosen SortIndex
    ''' into Current_Obj.SortBy_Index. A new sort choice needs both a row here and a Case there.
    ''' </summary>
    Public Function CreateSortByList() As DataTable
        Dim ReturnTable As New DataTable
        ReturnTable.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
        ReturnTable.Columns.Add("SortByName", System.Type.GetType("System.String"))

        ReturnTable.Rows.Add(1, str_SortBy_SIFRA)
        ReturnTable.Rows.Add(2, str_SortBy_NAZIV_ARTIKLA)
        ReturnTable.Rows.Add(3, str_SortBy_GRUPA_ARTIKLA)
        ReturnTable.Rows.Add(4, str_SortBy_KOLICINA)

        Return ReturnTable
    End Function

    ''' <summary>
    ''' Turns SortBy_Index into a DataView sort column and a description for the header. For
    ''' example, index 4 sorts ascending on ns_kolicina and sets the description to str_REDOSLIJED,
    ''' a space and str_SortBy_KOLICINA. An index outside 1 to 4 leaves both the sort and the
    ''' description unchanged.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try
            Select Case Current_Obj.SortBy_Index
                Case 1
                    Current_Obj.ArtikliList_DView.Sort = "ar_sifra"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_SIFRA
                Case 2
                    Current_Obj.ArtikliList_DView.Sort = "ar_naziv"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 3
                    Current_Obj.ArtikliList_DView.Sort = "ga_name"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA_ARTIKLA
                Case 4
                    Current_Obj.ArtikliList_DView.Sort = "ns_kolicina"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA
            End Select

            Redisplay_GridHeader()

            ' Re-sorting can move the active row off screen, so the first scroll region is
            ' scrolled back to it. When no row is active this step is skipped.
            If Me.UltraGrid_Main.ActiveRow IsNot Nothing Then
                Me.UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(Me.UltraGrid_Main.ActiveRow)
            End If

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550006" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "GUI"

    ''' <summary>
    ''' Applies the shared skin to every control, then shows or hides controls by program type. The
    ''' PC build hides both button panels, lets the grid fill the form and shows the F-key hint
    ''' labels for keyboard use. Every other type shows the buttons and hides the hints. On TOUCH,
    ''' SetView_READ_ONLY and SetView_EDIT later decide which buttons stay visible.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_1)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_2)
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_3)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_broj)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nadnevak)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_napomena)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_2)
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Napomena)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Ponisti)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Knjizenje)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_UpisStavke)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IzmjenaKolicine)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BrisanjeStavke)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Nadnevak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False
                ' The grid takes the space the two hidden panels leave free.
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Napomena.Visible = False
                Me.UltraButton_Ponisti.Visible = False
                Me.UltraButton_Knjizenje.Visible = False
                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_UpisStavke.Visible = False
                Me.UltraButton_IzmjenaKolicine.Visible = False
                Me.UltraButton_BrisanjeStavke.Visible = False
                Me.UltraButton_Nadnevak.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                Me.lbl_F_opt_1.Visible = True
                Me.lbl_F_opt_2.Visible = True
            Else

                Me.UltraButton_Ponisti.Visible = True
                Me.UltraButton_Knjizenje.Visible = True
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Napomena.Visible = True

                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_UpisStavke.Visible = True
                Me.UltraButton_IzmjenaKolicine.Visible = True
                Me.UltraButton_BrisanjeStavke.Visible = True
                Me.UltraButton_Nadnevak.Visible = True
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
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550007" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks the four scroll buttons to fill the panel height with three gaps between them.
    ''' Example: height 400 and gap 5 give (400 - 15) / 4 = 96.25. The "/" operator yields a Double,
    ''' which is rounded to 96 when stored in an Integer. The buttons start at 0, 101, 202 and 303,
    ''' and the last one's height becomes 400 - 303 = 97, so the stack reaches the bottom despite
    ''' rounding.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            ' 4 butona + 3 razmacka
            Dim BtnCount As Integer = 4
            Dim panel_height As Integer = Panel_Buttons_UpDown.Height
            Dim BtnHeight As Integer = (panel_height - ((BtnCount - 1) * var_RazmakIzmedjuBotuna)) / BtnCount

            UltraButton_page_up.Height = BtnHeight
            UltraButton_up.Height = BtnHeight
            UltraButton_down.Height = BtnHeight
            UltraButton_page_down.Height = BtnHeight

            UltraButton_page_up.Location = New System.Drawing.Point(UltraButton_page_up.Location.X, 0)
            UltraButton_up.Location = New System.Drawing.Point(UltraButton_up.Location.X, (BtnHeight + var_RazmakIzmedjuBotuna))
            UltraButton_down.Location = New System.Drawing.Point(UltraButton_down.Location.X, (2 * BtnHeight) + (2 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Location = New System.Drawing.Point(UltraButton_page_down.Location.X, (3 * BtnHeight) + (3 * var_RazmakIzmedjuBotuna))
            UltraButton_page_down.Height = panel_height - UltraButton_page_down.Location.Y
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Select Case enum_FormMode

                Case Enum_DialogMode.VIEW_READONLY : Panel_Bottom_Buttons_Resize_READ_ONLY()
                Case Else : Panel_Bottom_Buttons_Resize_EDIT()

            End Select
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Divides the width into five equal slots but places only three buttons, in slots 2, 3 and 4,
    ''' leaving the first two empty. Example: width 1003 and gap 10 give (1003 - 40) / 5 = 192.6,
    ''' rounded to 193. The buttons start at 406, 609 and 812, and Cancel's width becomes 1003 - 812
    ''' = 191, so the row ends exactly at the panel edge.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_READ_ONLY()
        Try
            Dim BtnCount As Integer = 5
            Dim panel_width As Integer = Panel_Bottom_Buttons.Width
            Dim BtnWidth As Integer = (panel_width - ((BtnCount - 1) * var_RazmakIzmedjuBotuna)) / BtnCount

            UltraButton_Redoslijed.Width = BtnWidth
            UltraButton_Tisak.Width = BtnWidth
            UltraButton_Cancel.Width = BtnWidth

            ' prazni butoni
            UltraButton_Redoslijed.Location = New System.Drawing.Point(2 * BtnWidth + (2 * var_RazmakIzmedjuBotuna), UltraButton_Redoslijed.Location.Y)
            UltraButton_Tisak.Location = New System.Drawing.Point(3 * BtnWidth + (3 * var_RazmakIzmedjuBotuna), UltraButton_Tisak.Location.Y)
            UltraButton_Cancel.Location = New System.Drawing.Point(4 * BtnWidth + (4 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)

            UltraButton_Cancel.Width = panel_width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("25746789" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Puts nine buttons in nine equal slots, in order: sort, add, quantity, delete, date, note,
    ''' cancel order, book, close. Tisak gets no slot here. Example: width 900 and gap 5 give (900 -
    ''' 40) / 9 ≈ 95.6, rounded to 96. Cancel then starts at 8 * 96 + 40 = 808 and gets the
    ''' remaining 92 pixels.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_EDIT()
        Try
            Dim BtnCount As Integer = 9
            Dim panel_width As Integer = Panel_Bottom_Buttons.Width
            Dim BtnWidth As Integer = (panel_width - ((BtnCount - 1) * var_RazmakIzmedjuBotuna)) / BtnCount

            UltraButton_Redoslijed.Width = BtnWidth
            UltraButton_UpisStavke.Width = BtnWidth
            UltraButton_IzmjenaKolicine.Width = BtnWidth
            UltraButton_BrisanjeStavke.Width = BtnWidth
            UltraButton_Nadnevak.Width = BtnWidth
            UltraButton_Napomena.Width = BtnWidth
            UltraButton_Ponisti.Width = BtnWidth
            UltraButton_Knjizenje.Width = BtnWidth
            UltraButton_Cancel.Width = BtnWidth

            ' prazni butoni
            UltraButton_Redoslijed.Location = New System.Drawing.Point(0, UltraButton_Redoslijed.Location.Y)
            UltraButton_UpisStavke.Location = New System.Drawing.Point(1 * BtnWidth + (1 * var_RazmakIzmedjuBotuna), UltraButton_UpisStavke.Location.Y)
            UltraButton_IzmjenaKolicine.Location = New System.Drawing.Point(2 * BtnWidth + (2 * var_RazmakIzmedjuBotuna), UltraButton_IzmjenaKolicine.Location.Y)
            UltraButton_BrisanjeStavke.Location = New System.Drawing.Point(3 * BtnWidth + (3 * var_RazmakIzmedjuBotuna), UltraButton_BrisanjeStavke.Location.Y)
            UltraButton_Nadnevak.Location = New System.Drawing.Point(4 * BtnWidth + (4 * var_RazmakIzmedjuBotuna), UltraButton_Nadnevak.Location.Y)
            UltraButton_Napomena.Location = New System.Drawing.Point(5 * BtnWidth + (5 * var_RazmakIzmedjuBotuna), UltraButton_Napomena.Location.Y)
            UltraButton_Ponisti.Location = New System.Drawing.Point(6 * BtnWidth + (6 * var_RazmakIzmedjuBotuna), UltraButton_Ponisti.Location.Y)
            UltraButton_Knjizenje.Location = New System.Drawing.Point(7 * BtnWidth + (7 * var_RazmakIzmedjuBotuna), UltraButton_Knjizenje.Location.Y)
            UltraButton_Cancel.Location = New System.Drawing.Point(8 * BtnWidth + (8 * var_RazmakIzmedjuBotuna), UltraButton_Cancel.Location.Y)

            UltraButton_Cancel.Width = panel_width - UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("25346789" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the newly active row as selected, so the highlight follows moves made with the
    ''' keyboard or the scroll buttons.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is first passed through the module helper; then only the five named columns get
    ''' header text, layout and order here. Their keys must match the DataView columns filled in
    ''' ADD_STAVKA and the sort keys in Apply_GridListSort. "N3" is the .NET numeric format with
    ''' three decimals, so a quantity of 2.5 shows as 2.500 in the current culture.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ULTRAGRID_MAIN.mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            ' update font size
            Me.UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 12

            '///////////////////////////////////////
            ' SET APPEREANCE FOR COLUMN
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_sifra", str_GridHeader_SIFRA, "", 60, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_naziv", str_GridHeader_NAZIV_ARTIKLA, "", 200, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ar_jmj", str_GridHeader_JMJ, "", 70, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ga_name", str_GridHeader_GRUPA, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "ns_kolicina", str_GridHeader_KOLICINA, "N3", 100, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 4)
            '//////////////////////////////////////
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550011" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "Security USER"

    ''' <summary>
    ''' Only the TOUCH build changes buttons here. It keeps sort, print and close, which are the
    ''' three buttons the read-only bottom layout places, and hides the editing buttons. The F-key
    ''' hint texts are set for every program type.
    ''' </summary>
    Public Sub SetView_READ_ONLY()
        Try
            ' visible buttons
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Ponisti.Visible = False
                Me.UltraButton_Knjizenje.Visible = False
                Me.UltraButton_UpisStavke.Visible = False
                Me.UltraButton_IzmjenaKolicine.Visible = False
                Me.UltraButton_BrisanjeStavke.Visible = False
                Me.UltraButton_Nadnevak.Visible = False
                Me.UltraButton_Napomena.Visible = False
                Me.UltraButton_Nadnevak.Visible = False
                Me.UltraButton_Napomena.Visible = False
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True
            End If

            Me.lbl_F_opt_1.Text = frm_narudzbenica_F_opt_ReadOnly_1
            Me.lbl_F_opt_2.Text = frm_narudzbenica_F_opt_ReadOnly_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On TOUCH it shows every editing button and hides print, matching the nine-slot edit layout,
    ''' which gives print no position.
    ''' </summary>
    Public Sub SetView_EDIT()
        Try
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Tisak.Visible = False

                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Ponisti.Visible = True
                Me.UltraButton_Knjizenje.Visible = True
                Me.UltraButton_UpisStavke.Visible = True
                Me.UltraButton_IzmjenaKolicine.Visible = True
                Me.UltraButton_BrisanjeStavke.Visible = True
                Me.UltraButton_Nadnevak.Visible = True
                Me.UltraButton_Napomena.Visible = True
                Me.UltraButton_Nadnevak.Visible = True
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_Napomena.Visible = True
                Me.UltraButton_Cancel.Visible = True
            End If

            Me.lbl_F_opt_1.Text = frm_narudzbenica_F_opt_Edit_1
            Me.lbl_F_opt_2.Text = frm_narudzbenica_F_opt_Edit_2
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550013" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "UltraButton"

    ''' <summary>
    ''' One handler for all bottom buttons. It picks the action by the control's Name, so renaming a
    ''' button in the designer leaves its click with no matching Case and no effect. The buttons
    ''' call the same StartOption_ methods as the function keys, so key and button act the same.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click, UltraButton_Ponisti.Click, UltraButton_Tisak.Click,
        UltraButton_Redoslijed.Click, UltraButton_Napomena.Click, UltraButton_Nadnevak.Click, UltraButton_UpisStavke.Click,
        UltraButton_IzmjenaKolicine.Click, UltraButton_BrisanjeStavke.Click, UltraButton_Knjizenje.Click

        Try
            Dim tmpSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

            Select Case tmpSender.Name
                Case "UltraButton_Redoslijed" : StartOption_REDOSLIJED()
                Case "UltraButton_Ponisti" : StartOption_PONISTI()
                Case "UltraButton_Knjizenje" : StartOption_KNJIZENJE()

                Case "UltraButton_UpisStavke" : StartOption_ADD_STAVKA()
                Case "UltraButton_IzmjenaKolicine" : StartOption_IZMJENA_KOLICINA()
                Case "UltraButton_BrisanjeStavke" : StartOption_BRISI_STAVKU()

                Case "UltraButton_Nadnevak" : StartOption_NADNEVAK()
                Case "UltraButton_Napomena" : StartOption_NAPOMENA()
                Case "UltraButton_Tisak" : StartOption_PRINT()
                Case "UltraButton_Cancel" : Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344553313" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click, UltraButton_page_down.Click, UltraButton_page_up.Click,
        UltraButton_down.Click

        Try
            Dim tmpSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
            ' The button's Name is passed on, and the grid module decides from it how far and in
            ' which direction to move.
            mod_ULTRAGRID_MAIN.mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, tmpSender.Name)

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550014" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "StartOptions"

    ''' <summary>
    ''' Asks for confirmation, deletes the stored record if the order has an ID, and closes with OK.
    ''' An order that was never stored is simply dropped. Both exit flags are cleared so FormClosing
    ''' neither asks again nor saves. If the delete throws, the error is logged, the flags are left
    ''' unchanged and the form stays open.
    ''' </summary>
    Public Sub StartOption_PONISTI()
        Try
            Dim FRM As New frm_Pub_MESSAGEBOX(frm_narudzbenica_msgBox_Ponisti_ASK, Enum_MessageBox.MSG_QUESTION)
            FRM.ShowDialog()

            If FRM.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' brisemo narudzbenicu ako je već u bazi
            If Current_Obj.ID <> -1 Then
                var_DatabaseObject.DBase_Skladiste_Delete_NARUDZBENICA(Current_Obj.ID)
            End If

            ' necemo ju spremiti na exitu
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344552315" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Books the order. An order with no lines is refused with an error message. After the user
    ''' confirms, the order is marked as booked, inserted or updated, and the form closes with OK.
    ''' The flags are cleared only after the database call succeeds. If storing throws, the form
    ''' stays open, and a later close through StartOption_EXIT stores the order with Proknjizeno set
    ''' back to False.
    ''' </summary>
    Public Sub StartOption_KNJIZENJE()
        Try
            If Me.UltraGrid_Main.Rows.Count = 0 Then
                Dim FRM_1 As New frm_Pub_MESSAGEBOX(frm_narudzbenica_msgBox_Knjizenje_NemaStavki, Enum_MessageBox.MSG_ERROR)
                FRM_1.ShowDialog()

                Exit Sub
            End If

            Dim FRM As New frm_Pub_MESSAGEBOX(frm_narudzbenica_msgBox_Knjizi_ASK, Enum_MessageBox.MSG_QUESTION)
            FRM.ShowDialog()

            If FRM.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            Current_Obj.Proknjizeno = True

            ' INSERT mora vratiti cls_ objekt zbog ID-a
            If Current_Obj.ID = -1 Then
                Current_Obj = var_DatabaseObject.DBase_Skladiste_Insert_NARUDZBENICA(Current_Obj)
            Else
                var_DatabaseObject.DBase_Skladiste_Update_NARUDZBENICA(Current_Obj)
            End If

            ' we already saved it, so no save on exit
            NeedToSaveOnExit = False
            NeedMsgBoxOnExit = False

            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344554315" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Available in both modes. On OK the chosen row's SortIndex becomes the order's sort index and
    ''' is applied at once. Sorting does not mark the form as changed, so it alone never makes
    ''' closing save.
    ''' </summary>
    Public Sub StartOption_REDOSLIJED()
        Try
            Dim frm_sortBy As New frm_Pub_LIST_SELECT_SORTBY()
            frm_sortBy.SetData(CreateSortByList)
            frm_sortBy.ShowDialog()

            If frm_sortBy.DialogResult = Windows.Forms.DialogResult.OK Then

                Current_Obj.SortBy_Index = frm_sortBy.sel_SortByRow.Cells("SortIndex").Value
                Apply_GridListSort()
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the article catalogue as a multi-select list and appends one order line for each
    ''' selected article. Selecting an article that is already on the order adds a second line
    ''' rather than merging the two. An OK with nothing selected shows a timed error and adds
    ''' nothing.
    ''' </summary>
    Public Sub StartOption_ADD_STAVKA()
        Try
            ' 1. only after first call cls_osn_ARTIKAL_List is created
            If ARTIKLIlist Is Nothing Then

                ARTIKLIlist = New cls_osn_ARTIKAL_List
                ARTIKLIlist.Query_ar_is_active = 1

                ' Both query filters must be set before the fetch, because the database call
                ' builds the list from them and returns the filled object that replaces this one.
                ARTIKLIlist.Query_ar_kat_id_fk = 1

                ARTIKLIlist = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(ARTIKLIlist)

                ' add column for selecting
                ARTIKLIlist.Lista_DTable.Columns.Add("IsSelected", System.Type.GetType("System.String"))

                ARTIKLIlist.Lista_DView = ARTIKLIlist.Lista_DTable.DefaultView
            End If

            ' 3. set data from 1. and show 
            Dim NewFRM_LIST As New frm_Pub_LIST_SELECT_MULTISELECT(Enum_MultiSelectList.ARTIKLI)

            NewFRM_LIST.SetData(ARTIKLIlist.Lista_DView)
            NewFRM_LIST.ShowDialog()

            If NewFRM_LIST.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim Selected_DTable As DataTable = NewFRM_LIST.sel_DTable
                Dim i As Integer
                Dim Selected_COUNT As Integer
                Dim IsUpisano As Boolean
                Dim NewArticle_ID As Integer

                ' check if nothing selected
                If Selected_DTable.Rows.Count = 0 Then
                    Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(frm_admin_TSGrupe_DetArtikli_Msg_NoSelected, Enum_MessageBox.MSG_ERROR)
                    FRM.ShowDialog()

                    Exit Sub
                End If

                Selected_COUNT = Selected_DTable.Rows.Count
                IsUpisano = False
                For i = 0 To Selected_COUNT - 1

                    NewArticle_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Selected_DTable.Rows(i).Item("ar_id_pk"))

                    Dim MyRowView As DataRowView
                    ' AddNew on the bound DataView creates the row in the order's own table.
                    ' EndEdit below commits it, so the grid shows it and a later save includes it.
                    MyRowView = Current_Obj.ArtikliList_DView.AddNew
                    ' DBNull marks a line that has no database key yet; the article columns are
                    ' copied so the grid can show the line without reloading.
                    MyRowView.Item("ns_id_pk") = DBNull.Value
                    MyRowView.Item("ns_nz_id_fk") = mod_convert_data_APP_To_DB_Get_INTEGER(Current_Obj.ID)
                    MyRowView.Item("ns_artikal_id_fk") = Selected_DTable.Rows(i).Item("ar_id_pk")
                    MyRowView.Item("ar_sifra") = Selected_DTable.Rows(i).Item("ar_sifra")
                    MyRowView.Item("ar_naziv") = Selected_DTable.Rows(i).Item("ar_naziv")
                    MyRowView.Item("ar_jmj") = Selected_DTable.Rows(i).Item("ar_jmj")
                    MyRowView.Item("ar_grupa_fk") = Selected_DTable.Rows(i).Item("ar_grupa_fk")
                    MyRowView.Item("ga_name") = Selected_DTable.Rows(i).Item("ga_name")

                    ' uvijek pocetno 1
                    MyRowView.Item("ns_kolicina") = 1
                    MyRowView.EndEdit()

                    IsFormDirty = True
                Next

                ' SELECT ADDED LAST
                mod_ultra_grid_SelectRow(Me.UltraGrid_Main, Me.UltraGrid_Main.Rows.Count)

                ' Refreshes the row count after the additions. The two flags above and the repaint
                ' after it make sure a close will save and that the screen shows the new lines
                ' immediately.
                Redisplay_GridHeader()

                NeedToSaveOnExit = True

                Me.Refresh()
                Application.DoEvents()
            End If
        Catch ex As Exception
            ' Errors here are shown to the user in full as well as logged, because an add that
            ' fails partway may leave some lines already added.
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the quantity of the active line only; with no active row it does nothing. The input
    ''' dialog starts from the current quantity, and its prompt includes the article name. The new
    ''' value is written to the grid cell, which updates the order's bound row.
    ''' </summary>
    Public Sub StartOption_IZMJENA_KOLICINA()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim CurrentArticle_NAME As String = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(Me.UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            Dim CurrentKolicina As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.UltraGrid_Main.ActiveRow.Cells("ns_kolicina").Value)

            Dim NovaKolicina As Double = mod_INPUT.mod_Input_INSERT_DOUBLE(CurrentKolicina, frm_narudzbenica_InsertKolicina & " " & CurrentArticle_NAME, False)

            ' The input module returns this sentinel when the user cancels, and the quantity is
            ' then left unchanged.
            If NovaKolicina = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub

            Me.UltraGrid_Main.ActiveRow.Cells("ns_kolicina").Value = NovaKolicina

            ' ovo treba napokon zbog toga jer je NeedToSaveOnExit=False kad se pocne unositi stavki, I PONISTE ARTIKAL
            NeedToSaveOnExit = True
            IsFormDirty = True
        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the active line after confirmation. Passing False to Delete skips the grid's own
    ''' prompt, since this method has already asked. The remembered index is then selected again,
    ''' which is the row that moved up into the deleted line's place; for example, deleting index 2
    ''' of 5 selects the former index 3.
    ''' </summary>
    Public Sub StartOption_BRISI_STAVKU()
        Try
            If Me.UltraGrid_Main.ActiveRow Is Nothing Then Exit Sub

            Dim FRM As New frm_Pub_MESSAGEBOX(frm_narudzbenica_msgBox_DelStavka_ASK, Enum_MessageBox.MSG_QUESTION)
            FRM.ShowDialog()

            If FRM.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim RecNR As Integer = Me.UltraGrid_Main.ActiveRow.Index

            ' delete active row
            Me.UltraGrid_Main.ActiveRow.Delete(False)

            ' SELECT NEXT
            mod_ultra_grid_SelectRow(Me.UltraGrid_Main, RecNR)

            IsFormDirty = True

            Redisplay_GridHeader()

            NeedToSaveOnExit = True
            IsFormDirty = True

        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the shared day-picker form. Only an OK result copies the picked day into the order and
    ''' shows it in the same dd.MM.yyyy format that SetData uses.
    ''' </summary>
    Public Sub StartOption_NADNEVAK()
        Try
            memFrm_Izvj_SelectDay.ShowDialog()

            If memFrm_Izvj_SelectDay.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' set current date to object
            Current_Obj.Nadnevak = memFrm_Izvj_SelectDay.var_SelectedDay

            ' update gui
            Me.lbl_nadnevak.Text = Current_Obj.Nadnevak.ToString("dd.MM.yyyy")

            NeedToSaveOnExit = True
            IsFormDirty = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The prompt starts from the current note. The keyboard-cancel sentinel leaves the note
    ''' unchanged; any other text, including empty text, replaces it.
    ''' </summary>
    Public Sub StartOption_NAPOMENA()
        Try
            ' ask
            Dim tmpInput As String = mod_INPUT.mod_Input_INSERT_TEXT(Current_Obj.Napomena, 50, frm_narudzbenica_InsertNapomena)

            ' canceled
            If tmpInput = str_SYS_KEYBOARD_CANCELED Then Exit Sub

            Current_Obj.Napomena = tmpInput

            ' display 
            Me.lbl_napomena.Text = Current_Obj.Napomena

            NeedToSaveOnExit = True
            IsFormDirty = True
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the order as a draft when the form closes, and reports the outcome to FormClosing
    ''' through ExitSaveFailed. The flag is cleared first so each close attempt reports only its own
    ''' result; an early exit with nothing to save counts as success. Proknjizeno is set to False,
    ''' so the order is stored as not booked even if it was booked before in this session.
    ''' </summary>
    Public Sub StartOption_EXIT()
        Try
            ExitSaveFailed = False
            If Not NeedToSaveOnExit Then Exit Sub
            If IsFormDirty = False Then Exit Sub

            Current_Obj.Proknjizeno = False

            ' save narudzbenicu
            If Current_Obj.ID = -1 Then
                Current_Obj = var_DatabaseObject.DBase_Skladiste_Insert_NARUDZBENICA(Current_Obj)
            Else
                var_DatabaseObject.DBase_Skladiste_Update_NARUDZBENICA(Current_Obj)
            End If

        Catch ex As Exception
            ' FormClosing reads this to keep the form open after the first failed save, so the
            ' user sees the error shown next and can try again.
            ExitSaveFailed = True
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a fixed timed error message and prints nothing; both F7 and the print button lead
    ''' here.
    ''' </summary>
    Public Sub StartOption_PRINT()
        Try
            Dim FRM As New frm_Pub_MESSAGEBOX_TIMER("OPCIJA NIJE DOSTUPNA U OVOJ VERZIJI PROGRAMA!", Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3005645004000" & vbNewLine & ex.ToString)
        End Try
    End Sub
    Public Sub StartOption_PRINT_POS()
        Try

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3005645004001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_PRINT_A4()
        Try

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3005645004002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_PDF()
        Try


        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3005645004003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_CREATE_EXCEL()
        Try


        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3005645004004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_EMAIL_SEND()
        Try


        Catch ex As Exception
            Dim FRM As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()

            mod_LOG_ERRORS.mod_log_ErrorFileWrite("3005645004005" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region
End Class
