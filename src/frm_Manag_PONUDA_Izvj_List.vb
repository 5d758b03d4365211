' Windows Forms dialog that shows a filtered list of ponuda header rows in an Infragistics grid,
' with labels that echo which filters of the query object were used and a formatted grand total. A
' caller creates the form, calls SetData with a cls_man_PONUDA_List whose QueryObj and
' Ponude_DView are already filled, and then shows it. On Load the grid moves to its last row.
' Function keys and touch buttons route to the same StartOption_ methods, which open detail,
' status-change and print or export dialogs. Status changes are written through
' var_DatabaseObject, after which the list is re-queried with the same CurObj and passed to
' SetData again. CurObj is therefore the shared state that the display and the print and export
' options read.
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Public Class frm_Manag_PONUDA_Izvj_List

    ''' <summary>
    ''' Set by SetData and replaced by the re-queried list after every status change. The POS, A4,
    ''' PDF, Excel and e-mail options read its total and query dates, so they assume SetData has
    ''' already run.
    ''' </summary>
    Public CurObj As cls_man_PONUDA_List
    Public SelPonudaObj As cls_man_PONUDA_Item


#Region "SUB - INIT FORM"

    ''' <summary>
    ''' Styling runs first, then the language strings, then the border choice. All three sit in one
    ''' Try, so an exception in Display_GUI also skips the string setup and the border choice; it is
    ''' only logged and the form is still created.
    ''' </summary>
    Sub New()

        Try

            ' This call is required by the Windows Form Designer.
            Me.InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            '#############################################################################################################
            '## 1. DISPLAY AND DOCK GUI DEPENDING ON SCREEN SOLUTIONS
            '#############################################################################################################
            Display_GUI()

            '#############################################################################################################
            '## 2. SET STATIC STRING LANGUAGES
            '#############################################################################################################
            SetAllStaticStrings()

            ' With the toolbar flag off the form has no border or caption bar at all. Otherwise it
            ' gets a fixed single border that the user cannot resize.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = False Then
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340001" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_Management_Ponuda_Lista_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

            ' Load runs before the form first appears, so the grid only has rows to move through
            ' if SetData was called before Show or ShowDialog. BeginUpdate and EndUpdate suspend
            ' painting while the grid jumps to its last row in pnz_broj order, and DoEvents lets
            ' pending window messages run first.
            UltraGrid_Main.BeginUpdate()
            Application.DoEvents()
            UltraGrid_Main.PerformAction(UltraWinGrid.UltraGridAction.LastRowInGrid)
            UltraGrid_Main.EndUpdate()

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Keys map to the same actions as the touch buttons: F7 opens the print menu, F2 changes the
    ''' status of the active row, F5 changes the status of all listed rows, Enter opens read-only
    ''' details and Escape closes the form. Any other key falls through every branch and does
    ''' nothing.
    ''' </summary>
    Private Sub frm_Management_Ponuda_Lista_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            '#############################################################################################################
            '## PRINT OPTIONS
            '#############################################################################################################
            If (e.KeyCode = Keys.F7) Then
                StartOption_TISAK()

                '#############################################################################################################
                '## 1. PROMIJENI STATUS PONUDE ODABRANE  ------------------------------------------------------------------------------------
                '#############################################################################################################
            ElseIf (e.KeyCode = Keys.F2) Then
                StartOption_STATUS_SELECTED()

                '#############################################################################################################
                '## 1. PROMIJENI STATUS SVIM PONUDAMA OD LISTE  ------------------------------------------------------------------------------------
                '#############################################################################################################
            ElseIf (e.KeyCode = Keys.F5) Then
                StartOption_STATUS_ALL()

                '#############################################################################################################
                '## 1. PREGLED PONUDE
                '#############################################################################################################
            ElseIf (e.KeyCode = Keys.Return) Then
                StartOption_DETALJI()


                '#############################################################################################################
                '## 1. IZLAZ IZ FORME
                '#############################################################################################################
            ElseIf (e.KeyCode = Keys.Escape) Then
                ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                ' Cancel to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340003" & vbNewLine & ex.ToString)
        End Try


    End Sub

#End Region

#Region "SUB - LANGUAGE STRINGS"

    ''' <summary>
    ''' Only the window title and the headline are literal text here. Every other caption comes from
    ''' shared string variables, so changing those variables changes this form too.
    ''' </summary>
    Public Sub SetAllStaticStrings()
        Try
            '#######################################################
            '## SUBS FORMS
            '#######################################################
            Me.Text = "IZVJEŠTAJ LISTE PONUDA"


            '#######################################################
            '## CONSTANT LABELS
            '#######################################################
            lbl_main.Text = "IZVJEŠTAJ LISTE PONUDA"

            lbl_stat1_time.Text = str_PT_VREMENSKI_INTERVAL
            lbl_stat1_djelatnik.Text = str_PT_DJELATNIK
            lbl_stat1_tvrtka.Text = str_PT_TVRTKA
            lbl_stat1_narucitelj.Text = str_PT_OSOBA
            lbl_stat1_status.Text = str_PT_STATUS
            lbl_Stat_1.Text = str_PT_UKUPNO

            '#######################################################
            '## LABELS DA / NE
            '#######################################################
            '## ... dinamicki po query objektu - mjenja se kroz formu ovisno
            '## o ukljucenosti search parametara...

            '#######################################################
            '## BUTTONS MAIN
            '#######################################################

            UltraButton_Ispis.Text = str_Btn_ISPIS
            UltraButton_Detalji.Text = str_Btn_DETALJI
            UltraButton_Status_Selected.Text = str_Btn_STATUS_SELECTED
            UltraButton_Status_All.Text = str_Btn_STATUS_ALL

            '#######################################################
            '## F OPTIONS
            '#######################################################
            lab_F_options.Text = frm_Ponuda_List_Fopt

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340004" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "SUB - SET DATA TO DISPLAY"

    '###############################################################
    '## 2 DEFINE SUB TO SET DATA WHEN IT IS CALLED FROM EXTERNAL FORM
    '###############################################################
    Public Sub SetData(ByVal InObj As cls_man_PONUDA_List)
        ' CurObj is assigned first because every later step reads from it. The filter labels are
        ' filled next, then the view is sorted by pnz_broj and bound to the grid, and finally the
        ' total and grid caption are set. The total uses the ####,##0.00 pattern, so 1234567.8
        ' shows as 1,234,567.80 with the current culture's separators. The caption ends with
        ' Rows.Count read after binding, for example 12 for twelve rows.
        Try


            '#######################################################    
            '## 1. CURRENT OBJECT - SMJESTI OBJEKT U GLOBAL VARIABLE
            '#######################################################
            CurObj = InObj


            '#######################################################    
            '## 2. DISPLAY NECCESSARY PERFOMANCE FOR OBJECT
            '#######################################################

            '## 2.1 TIME DATE
            If CurObj.QueryObj.var_UseTime_Start.Year <> 1 Then
                ' A DateTime left at its default has year 1, so year 1 means no date filter: the
                ' label shows NE in the error colour and the date text is cleared. Any other start
                ' year shows DA and both dates as dd.MM.yyyy. Only the start date is tested; the
                ' end date is printed as it stands.
                Me.lbl_time_DA_NE.Text = str_DA
                Me.lbl_time_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_dateStartEnd.Text = CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") &
                                            " - " &
                                            CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")
            Else
                Me.lbl_time_DA_NE.Text = str_NE
                Me.lbl_time_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_dateStartEnd.Text = ""
            End If

            '## 2.2 DJELATNIK

            If CurObj.QueryObj.var_UseDjelatnik_ID <> -1 Then
                ' Each ID filter treats -1 as not set. Any other value, including 0, shows DA in
                ' the OK colour together with the stored name; -1 shows NE in the error colour and
                ' clears the name. The tvrtka and narucitelj blocks below follow the same pattern.
                Me.lbl_djelatnik_DA_NE.Text = str_DA
                Me.lbl_djelatnik_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_djelatnik_name.Text = CurObj.QueryObj.var_UseDjelatnik_Name
            Else
                Me.lbl_djelatnik_DA_NE.Text = str_NE
                Me.lbl_djelatnik_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_djelatnik_name.Text = ""
            End If

            '## 2.3 TVRTKE

            If CurObj.QueryObj.var_UseTvrtka_ID <> -1 Then
                Me.lbl_tvrtka_DA_NE.Text = str_DA
                Me.lbl_tvrtka_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_tvrtka_name.Text = CurObj.QueryObj.var_UseTvrtka_Name
            Else
                Me.lbl_tvrtka_DA_NE.Text = str_NE
                Me.lbl_tvrtka_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_tvrtka_name.Text = ""
            End If

            '## NARUCITELJ

            If CurObj.QueryObj.var_UseNarucitelj_ID <> -1 Then
                Me.lbl_narucitelj_DA_NE.Text = str_DA
                Me.lbl_narucitelj_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_OK
                Me.lbl_narucitelj_name.Text = CurObj.QueryObj.var_UseNarucitelj_Name
            Else
                Me.lbl_narucitelj_DA_NE.Text = str_NE
                Me.lbl_narucitelj_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_narucitelj_name.Text = ""
            End If


            ' Status uses the same -1 sentinel. When a status filter is set, 0 shows str_OTVORENO
            ' and every other value shows str_ZATVORENO. This mirrors the zero versus non-zero
            ' split the status options use when they turn a picked ID into a Boolean.
            If CurObj.QueryObj.var_Status_ID <> -1 Then
                Me.lbl_status_DA_NE.Text = str_DA
                Me.lbl_status_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_OK


                If CurObj.QueryObj.var_Status_ID = 0 Then
                    Me.lbl_status_name.Text = str_OTVORENO
                Else
                    Me.lbl_status_name.Text = str_ZATVORENO
                End If
            Else
                Me.lbl_status_DA_NE.Text = str_NE
                Me.lbl_status_DA_NE.ForeColor = mod_STARTUP.ObjSkin_FORMS.Form_ForeColor_Error
                Me.lbl_status_name.Text = ""
            End If

            '#######################################################    
            '## 2. SORTIRANJE DEFAULT PO BROJU PONUDE
            '#######################################################
            CurObj.Ponude_DView.Sort = "pnz_broj"

            '#######################################################    
            '## 2. FILL GRID WITH DATA
            '#######################################################
            UltraGrid_Main.DataSource = CurObj.Ponude_DView

            '#######################################################    
            '## 3. LABEL TOTAL
            '#######################################################
            lbl_TOTAL.Text = CurObj.Total_Ukupno.ToString("####,##0.00")


            '#######################################################    
            '## 4. GRID TEXT
            '#######################################################
            Me.UltraGrid_Main.Text = frm_Ponuda_List_GridCaption_ItemNr & " " & Me.UltraGrid_Main.Rows.Count

        Catch ex As Exception
            ' If any step throws, for example because QueryObj is Nothing or the view has no
            ' pnz_broj column to sort by, the remaining steps are skipped and only a log entry is
            ' written. The labels can then show a mix of old and new values.
            mod_log_ErrorFileWrite("2062340005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Scans every grid row for the largest pnz_broj and returns that value plus one. Rows holding
    ''' 3, 7 and 5 give 8; an empty grid gives 1; values of 0 or below never raise the maximum,
    ''' because the scan starts at 0. It reads the bound grid rather than the database, so it only
    ''' sees rows SetData displayed. Any exception is logged and 1 is returned.
    ''' </summary>
    Public Function GetNextFree_BrojPonude()


        Try

            Dim TempNumberOfRows As Integer = UltraGrid_Main.Rows.Count

            Dim BiggestNumber As Integer = 0
            Dim CurrenNumber As Integer = 0

            For i As Integer = 0 To TempNumberOfRows - 1

                CurrenNumber = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.Rows(i).Cells("pnz_broj").Value)

                '###################
                ' NAJVECI BROJ
                '###################
                If CurrenNumber > BiggestNumber Then
                    BiggestNumber = CurrenNumber
                End If

            Next i

            '## BIGGEST NUMBER + 1
            BiggestNumber = BiggestNumber + 1

            Return BiggestNumber

        Catch ex As Exception

            mod_log_ErrorFileWrite("2062340006" & vbNewLine & ex.ToString)
            Return 1

        End Try

    End Function

#End Region

#Region "SUB - DESIGN AND DISPLAY OF FORM"

    ''' <summary>
    ''' Applies the shared skin helpers to each label, the grid and each button. It then picks one
    ''' of two layouts based on the licence program type.
    ''' </summary>
    Private Sub Display_GUI()

        Try
            '#############################################################################################################
            '## 1. SET GUI COLORS IN GROUPS
            '#############################################################################################################
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            '#############################################################################################################
            '## 1.1 LABELS
            '#############################################################################################################
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_STATIC(lbl_Stat_1)
            SET_GUI_FORMS_LABEL_MAIN(lbl_TOTAL)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options)

            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_time)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_djelatnik)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_tvrtka)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_narucitelj)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1_status)
            SET_GUI_FORMS_LABEL_STATIC(lbl_time_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_djelatnik_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_tvrtka_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_narucitelj_DA_NE)
            SET_GUI_FORMS_LABEL_STATIC(lbl_status_DA_NE)


            '#############################################################################################################
            '## 1.2 ULTRADATAGRID
            '#############################################################################################################

            SET_GUI_FORMS_ULTRA_GRID(UltraGrid_Main)


            '#############################################################################################################
            '## 1.3 BUTTONS
            '#############################################################################################################
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Detalji)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Status_Selected)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Status_All)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ispis)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)


            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_page_down)


            '#############################################################################################################
            '## 2. WORK CONFIG.  Radi potrebe ovisnosti o osnovnoj programskoj licenci
            '#############################################################################################################
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then

                ' On the PC program type the grid fills the form, both button panels and every
                ' touch button are hidden, and the F-key hint label is shown. The KeyDown
                ' shortcuts are then the remaining route to the options.
                UltraGrid_Main.Dock = System.Windows.Forms.DockStyle.Fill

                Panel_Buttons_UpDown.Visible = False
                Panel_Bottom_Buttons.Visible = False

                UltraButton_Detalji.Visible = False
                UltraButton_Status_Selected.Visible = False
                UltraButton_Status_All.Visible = False
                UltraButton_Ispis.Visible = False
                UltraButton_Cancel.Visible = False

                UltraButton_page_up.Visible = False
                UltraButton_up.Visible = False
                UltraButton_down.Visible = False
                UltraButton_page_down.Visible = False

                lab_F_options.Visible = True

            Else

                ' Any other program type shows every touch button and hides the F-key hint. The
                ' two panels are not set here, so they keep the visibility given in the designer.
                UltraButton_Detalji.Visible = True
                UltraButton_Status_Selected.Visible = True
                UltraButton_Status_All.Visible = True
                UltraButton_Ispis.Visible = True
                UltraButton_Cancel.Visible = True


                UltraButton_page_up.Visible = True
                UltraButton_up.Visible = True
                UltraButton_down.Visible = True
                UltraButton_page_down.Visible = True

                lab_F_options.Visible = False

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340007" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "SUB - DISPLAY GUI AND DYNAMIC DOCK - UNDOCK of GRID AND BUTTONS"

    ''' <summary>
    ''' Splits the panel height into four equal buttons separated by var_RazmakIzmedjuBotuna pixels
    ''' and stacks them from the top. It reruns on every resize of the panel.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try

            '#############################################################################################################
            '## 1. GLOBAL SETTINGS
            '#############################################################################################################
            Dim NumberOfButtons As Integer = 4

            '## RECALCULATE YOUR OWN HERE., TAKE INTO ACCOUNT SEPA THAT NUMBER OF UP-DOWNS ARE LESS THAN DOWN- UPS
            Dim PanelTotalHeight As Integer = Panel_Buttons_UpDown.Height
            ' The height is computed in floating point and CInt rounds it to the nearest integer,
            ' with halves going to even. With a 401-pixel panel and a gap of 5, (401 - 15) / 4 =
            ' 96.5, which becomes 96.
            Dim ButtonHeight As Integer = CInt((PanelTotalHeight - (NumberOfButtons - 1) * var_RazmakIzmedjuBotuna) / NumberOfButtons)


            '#############################################################################################################
            '## 2. NEW SIZES OF BUTTONS
            '#############################################################################################################

            '## SIZES FIRSTLY 
            UltraButton_page_up.Height = ButtonHeight
            UltraButton_up.Height = ButtonHeight
            UltraButton_down.Height = ButtonHeight
            UltraButton_page_down.Height = ButtonHeight


            '#############################################################################################################
            '## 3. CHANGE LOCATION OF BUTTONS
            '#############################################################################################################

            '## 3.1 LOCATION OF FIRST BUTTON - NO MORE SPACING
            UltraButton_page_up.Location = New System.Drawing.Point(UltraButton_page_up.Location.X, 0)
            ' Each top equals the number of buttons above it times (ButtonHeight + gap). X keeps
            ' its designer value, so only the vertical layout changes.
            UltraButton_up.Location = New System.Drawing.Point(UltraButton_up.Location.X, ButtonHeight + var_RazmakIzmedjuBotuna)
            UltraButton_down.Location = New System.Drawing.Point(UltraButton_down.Location.X, (2 * ButtonHeight) + (2 * var_RazmakIzmedjuBotuna))
            ' The last button is placed like the others and then resized to end exactly at the
            ' panel's bottom edge, so all rounding error lands on it. In the 401-pixel example its
            ' top is 303 and its height becomes 98. With 398 pixels, 383 / 4 = 95.75 rounds to 96,
            ' giving a top of 303 and a height of 95.
            UltraButton_page_down.Location = New System.Drawing.Point(UltraButton_page_down.Location.X, (3 * ButtonHeight) + (3 * var_RazmakIzmedjuBotuna))

            '## 3.4 FINALY TO DOWN BUTTONS, IF SOME LEFT OVER USE SPACE FOR DOWDNSIZE BUTTON
            UltraButton_page_down.Height = PanelTotalHeight - UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340008" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the selection in step with the active row, so moves made with the keyboard or the
    ''' navigation buttons also highlight that row.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try

            UltraGrid_Main.ActiveRow.Selected = True

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the grid builds its layout after SetData assigns DataSource. Every column is first
    ''' hidden and made read-only. Columns not listed below, such as pnz_id_pk, stay hidden but
    ''' remain in each row's Cells, which is where the options read the key from.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try

            '#############################################################################################################
            '## 1. SET ALL COLUMNS AS UNVISIBLE AND READONLY
            '#############################################################################################################
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)


            '#############################################################################################################
            '## 2. SET FONT SIZE
            '#############################################################################################################
            Me.UltraGrid_Main.DisplayLayout.Appearance.FontData.SizeInPoints = 10


            '#############################################################################################################
            '## 3. SHOW COLUMS IN LIST/GRID
            '#############################################################################################################
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_broj", str_GridHeader_BROJ,
                                                 "", CStr(50), HAlign.Left, HAlign.Left, 0)
            ' After the column key, each call passes a header string, a format (dd.MM.yyyy for the
            ' date, N2 for the three amount columns), a width converted with CStr, two alignments,
            ' and an index that rises from 0 to 9 in listing order.
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_nadnevak", str_GridHeader_NADNEVAK,
                                                 "dd.MM.yyyy", CStr(90), HAlign.Left, HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK,
                                                 "", CStr(140), HAlign.Left, HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_TVRTKA,
                                                 "", CStr(140), HAlign.Left, HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_ime", str_GridHeader_OSOBA,
                                                 "", CStr(140), HAlign.Left, HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_napomena", str_GridHeader_NAPOMENA,
                                                 "", CStr(160), HAlign.Left, HAlign.Left, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "count_pov_nak", str_GridHeader_POV_NAK,
                                                 "N2", CStr(80), HAlign.Right, HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "count_pdv", str_GridHeader_PDV,
                                                 "N2", CStr(80), HAlign.Right, HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "count_ukupno", str_GridHeader_UKUPNO,
                                                 "N2", CStr(90), HAlign.Right, HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "pnz_status", str_GridHeader_ST,
                                                 "", CStr(30), HAlign.Right, HAlign.Right, 9)

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons. The helper receives the sender's Name, so
    ''' renaming one of these buttons changes the string it gets.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try

            '#######################################################
            '## 1. NAVIGATE UP DOWN IN GRID
            '#######################################################
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)


        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340011" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#End Region

#Region "SUB - BUTTON CLICK"

    ''' <summary>
    ''' Dispatch is by the sender's Name string. A button renamed in the designer still fires this
    ''' handler but matches no Case and does nothing. Each case calls the same method as its
    ''' keyboard shortcut.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Detalji.Click, _
                                                                                                           UltraButton_Ispis.Click, _
                                                                                                           UltraButton_Status_Selected.Click, _
                                                                                                           UltraButton_Status_All.Click, _
                                                                                                           UltraButton_Cancel.Click
        Try

            Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name

                '#############################################################################################################
                '## 1. PREGLED PONUDE
                '#############################################################################################################
                Case "UltraButton_Detalji"

                    StartOption_DETALJI()

                    '#############################################################################################################
                    '## 1. ISPIS ------------------------------------------------------------------------------------
                    '#############################################################################################################
                Case "UltraButton_Ispis"

                    StartOption_TISAK()

                    '#############################################################################################################
                    '## 1. PROMIJENI STATUS PONUDE ODABRANE  ------------------------------------------------------------------------------------
                    '#############################################################################################################
                Case "UltraButton_Status_Selected"
                    StartOption_STATUS_SELECTED()

                    '#############################################################################################################
                    '## 1. PROMIJENI STATUS SVIM PONUDAMA OD LISTE  ------------------------------------------------------------------------------------
                    '#############################################################################################################
                Case "UltraButton_Status_All"

                    StartOption_STATUS_ALL()

                    '#############################################################################################################
                    '## 1. POVRATAK NA GLAVNI MENU  ------------------------------------------------------------------------------------
                    '#############################################################################################################
                Case "UltraButton_Cancel"

                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340012" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "FUNCTION - OPTIONS FORM"

    ''' <summary>
    ''' Reads the hidden pnz_id_pk from the active row, loads the full record through
    ''' var_DatabaseObject and opens it modally in a VIEW_READONLY item form. The list is not
    ''' reloaded afterwards. Without an active row, a timed error message is shown instead.
    ''' </summary>
    Public Sub StartOption_DETALJI()
        Try

            '#######################################################
            '## 1. IZRADA POVRATNOG OBJEKTA
            '#######################################################
            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim ActivRow As UltraGridRow
                ActivRow = UltraGrid_Main.ActiveRow

                '#######################################################
                '## DODAVANJE MASTER PODATAKA U SELECTED DOCUMENT OBJECT
                '#######################################################
                Dim varPonuda_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(ActivRow.Cells("pnz_id_pk").Value)

                '###############################################
                '## 1. GET ITEM FROM DATABASE  --- SA SVIM PRIPADAJUCIM PODACIMA
                '###############################################
                Dim LocSelectedPonudaObj As cls_man_PONUDA_Item = _
                    var_DatabaseObject.Management_Get_PONUDA_BY_ID(varPonuda_id_pk)

                '###############################################
                '## 5. CREATE ITEM FORM
                '###############################################
                Dim frm As New frm_Manag_PONUDA_Item(Enum_DialogMode.VIEW_READONLY)
                ' SetData is called before ShowDialog, which blocks until the item form closes.
                frm.SetData(LocSelectedPonudaObj)
                frm.ShowDialog()

            Else
                '###############################################
                '## EMPTY LIST
                '###############################################

                Dim frm_MsgBox As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                ' Timed message box for the case of no active row, also used by both status
                ' options.
                frm_MsgBox.ShowDialog()

            End If

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the status of the active row. It loads the record, asks for the new status in a
    ''' small picker list, writes it and re-queries the whole list with the same filters. The record
    ''' is loaded before the picker opens, so its stored Status is what the user's choice is
    ''' compared against.
    ''' </summary>
    Public Sub StartOption_STATUS_SELECTED()
        Try

            '#######################################################
            '## 1. IZRADA POVRATNOG OBJEKTA
            '#######################################################
            If UltraGrid_Main.ActiveRow IsNot Nothing Then

                Dim ActivRow As UltraGridRow
                ActivRow = UltraGrid_Main.ActiveRow

                '#######################################################
                '## DODAVANJE MASTER PODATAKA U SELECTED DOCUMENT OBJECT
                '#######################################################
                Dim varPonuda_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(ActivRow.Cells("pnz_id_pk").Value)

                '###############################################
                '## 1. GET ITEM FROM DATABASE  --- SA SVIM PRIPADAJUCIM PODACIMA
                '###############################################
                Dim LocSelectedPonudaObj As cls_man_PONUDA_Item = var_DatabaseObject.Management_Get_PONUDA_BY_ID(varPonuda_id_pk)

                '###############################################
                '## 3. CREATE SMALL CHOOSE STATUS LIST
                '###############################################
                Dim frm As New frm_Pub_LIST_SELECT_SMALL
                ' The picker's mode and data table are set before ShowDialog. Its chosen row,
                ' sel_SortByRow, is read only when DialogResult is OK; any other result leaves the
                ' record untouched.
                frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.OTVORENO_ZATVORENO
                frm.SetData(mod_datatables_get_OTVORENO_ZATVORENO)
                frm.ShowDialog()


                '###############################################
                '## 4. PERFORM STATUS OF DOCUMENT ACCORDING TO SELECTED
                '###############################################
                If frm.DialogResult = Windows.Forms.DialogResult.OK Then

                    '##############################################
                    '## 4.1  GET SELECTED BIT STATUS
                    '##############################################
                    Dim varIntStatus As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_SortByRow.Cells("ID").Value)
                    Dim varBitStatus As Boolean
                    ' The picked ID becomes a Boolean: 0 gives False and any other ID gives True,
                    ' so ID 1 gives True.
                    If varIntStatus = 0 Then
                        varBitStatus = False
                    Else
                        varBitStatus = True
                    End If


                    '##############################################
                    '## 4.2 CHECK IF OLD STATUS AND NEW STATUS MATCH
                    '##############################################
                    If LocSelectedPonudaObj.Status = varBitStatus Then

                        ' If the choice equals the stored status, nothing is written, the list is
                        ' not reloaded and an error message explains why.
                        Dim e_frm_MsgBox_ST_EQ As New frm_Pub_MESSAGEBOX("Odabrani status jednak je statusu ponude!", Enum_MessageBox.MSG_ERROR)
                        e_frm_MsgBox_ST_EQ.ShowDialog()

                    Else

                        '######################################
                        '## REFRESH FORMS TO USER
                        '######################################
                        Me.Refresh()
                        ' Repaints the form after the picker closes and before the database update
                        ' and reload start.
                        Application.DoEvents()


                        '######################################
                        '## 1. ZADANJE NOVOG STATUSA I UPDATE ITEMA
                        '######################################

                        '## 1.1 ZADAJ NOVI STATUS
                        LocSelectedPonudaObj.Status = varBitStatus

                        '## 1.2 UPDATE DOCUMENT OBJECT
                        LocSelectedPonudaObj = var_DatabaseObject.Management_Update_PONUDA_STATUS(LocSelectedPonudaObj)

                        '#######################################################
                        '## 2. MASTER LIST RELOAD AFTER CREATED DOCUMENT  - INITIAL QUERY RELOAD
                        '#######################################################

                        CurObj = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(CurObj)

                        '#######################################################    
                        '## 2. LOAD NEW DATA IN DISPLAY
                        '#######################################################
                        SetData(CurObj)

                        '#######################################################    
                        '## 3. GRID ADJUSTMENTS
                        '#######################################################
                        UltraGrid_Main.BeginUpdate()
                        ' By this point the status is saved, CurObj holds the list re-queried with
                        ' its own QueryObj, and SetData has rebound the grid, labels, total and
                        ' caption. Rebinding resets the grid position, so the grid is moved to its
                        ' last row again under BeginUpdate and EndUpdate, as in Load.
                        Application.DoEvents()
                        UltraGrid_Main.PerformAction(UltraWinGrid.UltraGridAction.LastRowInGrid)
                        UltraGrid_Main.EndUpdate()

                        '###############################################
                        '## 5. MESSAGEBOX USPIJEŠNO
                        '###############################################
                        Dim e_frm_MsgBox_OK As New frm_Pub_MESSAGEBOX("Status ponude uspješno izmjenjen!", Enum_MessageBox.MSG_INFO)
                        ' Shown only after the update and reload succeed. An exception in either
                        ' step jumps to the catch, which only logs it, so the user then gets no
                        ' message.
                        e_frm_MsgBox_OK.ShowDialog()

                    End If


                End If


            Else
                '###############################################
                '## EMPTY LIST
                '###############################################

                Dim e_frm_MsgBox_list As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                e_frm_MsgBox_list.ShowDialog()

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("54656346346" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies one chosen status to every row currently in the grid: one picker, then for each row
    ''' a database load by pnz_id_pk and a status update, then a single reload. There is no per-row
    ''' comparison, so rows that already hold the chosen status are written as well. With no rows, a
    ''' timed message is shown and no picker opens.
    ''' </summary>
    Public Sub StartOption_STATUS_ALL()
        Try

            '###############################################
            '## 0. PRESTANAK AKO NEMA NISTA U LIST VIEW-u
            '###############################################
            If UltraGrid_Main.Rows.Count <> 0 Then

                '#####################################################################
                '## 2. ACTIONS FOR UPDATE
                '#####################################################################

                '###############################################
                '## 3. CREATE SMALL CHOOSE STATUS LIST
                '###############################################
                Dim frm As New frm_Pub_LIST_SELECT_SMALL
                ' Uses the same picker and the same zero versus non-zero mapping as the single-row
                ' option. Cancelling the picker leaves every record unchanged.
                frm.enum_CurFormSelectListSmall = Enum_SelectListSmall.OTVORENO_ZATVORENO
                frm.SetData(mod_datatables_get_OTVORENO_ZATVORENO)
                frm.ShowDialog()


                '###############################################
                '## 4. PERFORM STATUS OF DOCUMENT ACCORDING TO SELECTED
                '###############################################
                If frm.DialogResult = Windows.Forms.DialogResult.OK Then

                    '##############################################
                    '## 4.1  GET SELECTED BIT STATUS
                    '##############################################
                    Dim varIntStatus As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(frm.sel_SortByRow.Cells("ID").Value)
                    Dim varBitStatus As Boolean
                    If varIntStatus = 0 Then
                        varBitStatus = False
                    Else
                        varBitStatus = True
                    End If


                    '######################################
                    '## 2. ZADANJE NOVOG STATUSA U UKUPNO PONUDA BODOM
                    '######################################

                    Dim TempNumberOfRows As Integer = UltraGrid_Main.Rows.Count

                    '## GET ALL ID-s OF DOCUMENTS IN LIST
                    For i As Integer = 0 To TempNumberOfRows - 1

                        '## 1. GET ROW ID
                        Dim LocCur_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.Rows(i).Cells("pnz_id_pk").Value)

                        '###############################################
                        '## 1. GET ITEM FROM DATABASE  --- SA SVIM PRIPADAJUCIM PODACIMA
                        '###############################################
                        Dim LocSelectedPonudaObj As cls_man_PONUDA_Item = var_DatabaseObject.Management_Get_PONUDA_BY_ID(LocCur_ID)


                        '######################################
                        '## 1. ZADANJE NOVOG STATUSA
                        '######################################
                        '## 1.1 ZADAJ NOVI STATUS
                        LocSelectedPonudaObj.Status = varBitStatus

                        '## 1.2 UPDATE DOCUMENT OBJECT
                        LocSelectedPonudaObj = var_DatabaseObject.Management_Update_PONUDA_STATUS(LocSelectedPonudaObj)

                    Next i

                    '######################################
                    '## REFRESH FORMS TO USER
                    '######################################
                    Me.Refresh()
                    ' The grid is rebound only after the loop, so the row count and indexes
                    ' captured before it stay valid while records are updated. An exception on any
                    ' row stops the loop and skips the reload. Rows before it have already been
                    ' sent to the database, so the grid can then show their old statuses.
                    Application.DoEvents()


                    '#######################################################
                    '## 2. MASTER LIST RELOAD AFTER CREATED DOCUMENT  - INITIAL QUERY RELOAD
                    '#######################################################

                    CurObj = var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(CurObj)

                    '#######################################################    
                    '## 2. LOAD NEW DATA IN DISPLAY
                    '#######################################################
                    SetData(CurObj)

                    '#######################################################    
                    '## 3. GRID ADJUSTMENTS
                    '#######################################################
                    UltraGrid_Main.BeginUpdate()
                    Application.DoEvents()
                    UltraGrid_Main.PerformAction(UltraWinGrid.UltraGridAction.LastRowInGrid)
                    UltraGrid_Main.EndUpdate()

                    '###############################################
                    '## 5. MESSAGEBOX USPIJEŠNO
                    '###############################################
                    Dim e_frm_MsgBox_OK As New frm_Pub_MESSAGEBOX("Status ponude uspješno izmjenjen za sve dokumente u listi!", Enum_MessageBox.MSG_INFO)
                    e_frm_MsgBox_OK.ShowDialog()

                End If


            Else
                '##############################################
                '## 0. EMPTY LIST MESSAGE ----------------------------
                '##############################################
                '## KREIRANJE MESSAGE BOXA S TIMEROM
                Dim e_frm_MsgBox_list As New frm_Pub_MESSAGEBOX_TIMER(frm_Ponuda_List_MsgBox_EmptyList, Enum_MessageBox.MSG_ERROR)
                e_frm_MsgBox_list.ShowDialog()

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("757456457457" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "FUNCTION - OPTIONS - PRINT SELECT"


    ''' <summary>
    ''' Opens the print selector modally, repaints the list, then branches on v_Selected_Index: 1
    ''' for a POS slip, 2 for A4, 3 for PDF, 4 for Excel and 5 for e-mail. Any other index does
    ''' nothing.
    ''' </summary>
    Public Sub StartOption_TISAK()
        Try

            '#######################################################
            '## 1. LOAD PRINT SELECT
            '#######################################################
            Dim frm As New frm_Pub_PRINT_SELECT
            frm.ShowDialog()

            Me.Refresh()
            Application.DoEvents()

            Select Case frm.v_Selected_Index

                Case 1
                    StartOption_PRINT_POS()


                Case 2
                    StartOption_PRINT_A4()


                Case 3
                    StartOption_CREATE_PDF()


                Case 4
                    StartOption_CREATE_EXCEL()

                Case 5
                    StartOption_EMAIL_SEND()


            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340014" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "FUNCTION - OPTIONS - PRINT SELECT - PRINT POS"

    ''' <summary>
    ''' Passes the POS printer config and CurObj's total to the dialog, then the whole CurObj with
    ''' the list print index before ShowDialog. The printout therefore covers the list SetData last
    ''' displayed.
    ''' </summary>
    Public Sub StartOption_PRINT_POS()
        Try


            '#######################################################
            '## 1. PRINT DIALOG
            '#######################################################

            Dim frm As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, CurObj.Total_Ukupno)
            '## SET SELELECTED OBJECT AND INDEX BEFORE SHOW DIALOG
            frm.SetPrintObjectAndIndex(CurObj, Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST)
            frm.ShowDialog()


        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340015" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "FUNCTION - OPTIONS - PRINT SELECT - PRINT A4"

    Public Sub StartOption_PRINT_A4()

        Try


            '#######################################################
            '## 1. PRINT DIALOG
            '#######################################################

            Dim frm As New frm_Pub_PRINT_A4()

            ' StartPrint receives the same CurObj and list print index as the POS path, before the
            ' dialog is shown.
            frm.StartPrint(CurObj, Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST)

            frm.ShowDialog()


        Catch ex As Exception
            mod_log_ErrorFileWrite("2062340016" & vbNewLine & ex.ToString)
        End Try

    End Sub


#End Region

#Region "FUNCTION - OPTIONS - PRINT SELECT - CREATE PDF"

    ''' <summary>
    ''' Builds the document name from the trimmed v_PoslProstor and v_NapUredaj values, joined by an
    ''' underscore, followed by a space, the report title, another space and the two query dates as
    ''' dd.MM.yyyy joined by a hyphen. With values P1 and 3 the name starts "P1_3 ". When no date
    ''' filter was set, the year-1 default dates appear in the name as they are.
    ''' </summary>
    Public Sub StartOption_CREATE_PDF()
        Try


            '#######################################################
            '## 1. POSLOVNI PROSTOR I NAPLATNI
            '#######################################################

            Dim PdfDocName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                                        str_Report_Title_PONUDE_LISTA & " " & _
                                        CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & _
                                        CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")

            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST,
                                     PdfDocName,
                                     CurObj)

        Catch ex As Exception
            ' Unlike the other handlers in this form, export failures are also shown to the user
            ' as a message box with ex.Message before being logged.
            Dim frm_MsgBox_exp As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgBox_exp.ShowDialog()
            mod_log_ErrorFileWrite("2062340017" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "FUNCTION - OPTIONS - PRINT SELECT - CREATE EXCEL"

    Public Sub StartOption_CREATE_EXCEL()
        Try

            '#######################################################
            '## 1. POSLOVNI PROSTOR I NAPLATNI
            '#######################################################

            Dim PdfDocName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                                        str_Report_Title_PONUDE_LISTA & " " & _
                                        CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & _
                                        CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")

            ' Builds the same name as the PDF path. The Excel helper also receives UltraGrid_Main
            ' itself along with CurObj.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST,
                                         PdfDocName,
                                         CurObj,
                                         UltraGrid_Main)


        Catch ex As Exception
            Dim frm_MsgBox_exp As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgBox_exp.ShowDialog()
            mod_log_ErrorFileWrite("2062340018" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "FUNCTION - OPTIONS - PRINT SELECT - EMAIL SEND"

    Public Sub StartOption_EMAIL_SEND()
        Try

            '#######################################################
            '## 1. POSLOVNI PROSTOR I NAPLATNI
            '#######################################################

            Dim PdfDocName As String = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & _
                                        str_Report_Title_PONUDE_LISTA & " " & _
                                        CurObj.QueryObj.var_UseTime_Start.ToString("dd.MM.yyyy") & "-" & _
                                        CurObj.QueryObj.var_UseTime_End.ToString("dd.MM.yyyy")

            ' Uses the same name as the PDF and Excel paths. Failures are shown to the user and
            ' logged in the same way.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_MANAG_PONUDA_LIST,
                                       PdfDocName,
                                       CurObj)
        Catch ex As Exception
            Dim frm_MsgBox_exp As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_MsgBox_exp.ShowDialog()
            mod_log_ErrorFileWrite("2062340019" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#End Region
#End Region

End Class
