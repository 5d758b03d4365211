''' <summary>
''' Shows a list of warehouse issue documents held in a cls_sklad_IZDATNICA_List: labels carry the
''' period, row count and totals read from that object, and a grid is bound to its Result_DView. The
''' caller constructs the form, which styles every control first, and then calls SetData. SetData
''' binds the grid, applies the default sort and selects the last row. The sort, view, edit, detail
''' and print actions after that all work from CurObj_Sklad_lista_izdatnica and the grid's active
''' row, so SetData has to come first. Each action can be reached from an F-key in KeyDown and from
''' a touch button, and Display_GUI shows one of the two sets depending on program type. Every
''' method catches and logs its own exceptions under a distinct code, and several also show the
''' error in a message box.
''' </summary>
Public Class frm_Skladiste_IZDATNICA_List

#Region " Variables "

    ''' <summary>
    ''' Assigned only in SetData. The sort, print and export methods read it, so they depend on
    ''' SetData having run before them.
    ''' </summary>
    Public CurObj_Sklad_lista_izdatnica As cls_sklad_IZDATNICA_List

    ' SORT
    Public var_CurrentSortByIndex As Integer

    ''' <summary>
    ''' Picks which grid view StartOption_PRIKAZ applies next and toggles between 1 and 2. Its
    ''' starting value 0 falls into the same Case Else as 2. InitializeLayout sets it back to 2 each
    ''' time the layout is initialized.
    ''' </summary>
    Private var_ListView_Index As Integer = 0
 
#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Display_GUI runs straight after InitializeComponent so that colours, fonts and button or
    ''' label visibility are fixed before SetAllStaticStrings on Load or SetData touch any control.
    ''' </summary>
    Sub New()
        Try
            ' Ova poziv je potreban Designeru.
            Me.InitializeComponent()
            ' Kad inicijaliziras GUI kontrole, UVIJEK prvo napravi Display_GUI() pa onda sve ostalo !!!!!!!!
            Me.Display_GUI()

            ' With the toolbar option on, the form gets a fixed single border that the user cannot
            ' drag to resize. Otherwise it has no border at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If

        Catch ex As Exception
            ' Constructor failures are only logged, so the form can still be returned partly
            ' styled.
            mod_log_ErrorFileWrite("9456000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Sve sto ima text za prikaz mora ici na ovo mjesto, tako da se mjenja jezik u realnom vremenu za sve sto je vidljivo.
    Private Sub frm_Skladiste_Lista_Izdatnice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Load fires once, before the form is first shown, so every caption is filled before
            ' it becomes visible.
            Me.SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Ovo hendla sve komande koje dolaze sa tipkovnice. Bilo koji drugi dodatak na formu i hendlanje komandi, ili stiskanje tipki, treba ovdje doci.
    Private Sub frm_Skladiste_Lista_Izdatnice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Key map: F1 toggles the column view, F2 picks the sort order, F6 asks to edit the
            ' active document, F7 opens print or export, Enter opens a read-only detail view and
            ' Escape closes the form. Any other key does nothing. The touch buttons call the same
            ' StartOption methods, so both input paths behave alike.
            If e.KeyCode = Keys.F2 Then         ' MJENJA SORTIRANJE za izdatnice
                StartOption_IZDATNICA_REDOSLIJED()
            ElseIf e.KeyCode = Keys.F1 Then     ' PRIKAZ
                StartOption_PRIKAZ()
            ElseIf e.KeyCode = Keys.F6 Then
                StartOption_IZDATNICA_ISPRAVAK()
            ElseIf e.KeyCode = Keys.F7 Then
                StartOption_IZDATNICA_TISAK()
            ElseIf e.KeyCode = Keys.Enter Then
                StartOption_IZDATNICA_PREGLED_PODATAKA()
            ElseIf e.KeyCode = Keys.Escape Then
                ' Setting DialogResult on a form opened with ShowDialog closes it and returns
                ' Cancel to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ' Na ovom mjestu mora sve sto se tice teksta na formi biti, tako da se moze realtime zamjenjivati tekst za labele, tabove, menu itemse, grid header, messagebox, mozda imena printera, skodice i slicno
    Public Sub SetAllStaticStrings()
        Try
            ' FORMA
            Me.Text = frm_Sklad_List_PrimIzdat_Izdatnice_MainLabel

            ' Labele
            lbl_main.Text = frm_Sklad_List_PrimIzdat_Izdatnice_MainLabel
            ' These labels show the F-key hints. Display_GUI makes them visible only in PC mode,
            ' where the touch buttons are hidden.
            lab_F_options_1.Text = frm_Sklad_List_PrimIzdat_Izdatnice_Foption_1
            lab_F_options_2.Text = frm_Sklad_List_PrimIzdat_Izdatnice_Foption_2
            ' The three captions for base, VAT and total are used twice (Stat1-3 and Stat5-7)
            ' because the totals form two parallel groups, headed by lbl_Stat8 and lbl_Stat9.
            ' Stat4 captions the single return-fee total.
            lbl_Stat1.Text = str_PT_OSNOVICA
            lbl_Stat2.Text = str_PT_PDV
            lbl_Stat3.Text = str_PT_UKUPNO
            lbl_Stat4.Text = str_PT_UK_POV_NAK
            lbl_Stat5.Text = str_PT_OSNOVICA
            lbl_Stat6.Text = str_PT_PDV
            lbl_Stat7.Text = str_PT_UKUPNO
            lbl_Stat8.Text = str_UKUPNO_NABAVA
            lbl_Stat9.Text = str_UKUPNO_ZADUZENJE

            ' Buttoni
            UltraButton_Prikaz.Text = str_Btn_PRIKAZ
            ' Only the five action buttons get text here. Cancel and the four grid navigation
            ' buttons are not given captions in this method.
            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_Ispravak.Text = str_Btn_IZMJENA
            UltraButton_Tisak.Text = str_Btn_ISPIS
            UltraButton_PregledPodataka.Text = str_Btn_DETALJNI_PRIKAZ

        Catch ex As Exception
            mod_log_ErrorFileWrite("9456003" & vbNewLine & ex.ToString)
        End Try

    End Sub

#End Region

#Region " Set Data "

    ' Set Data should set only the data setting. !!!!!!!!!!!!!!!!!!!!!!!
    Public Sub SetData(ByVal InObj As cls_sklad_IZDATNICA_List)
        Try
            ' The stored object is the one every later action works on. Rebinding with another
            ' object means calling SetData again, which also resets the sort to number order.
            CurObj_Sklad_lista_izdatnica = InObj

            ' POPUNJAVA GLAVNE PODATKE NA FORMI - period, brojka, naknada itd...
            If CurObj_Sklad_lista_izdatnica.IsAll = False Then
                lbl_period.Text = str_RAZDOBLJE & " " & CurObj_Sklad_lista_izdatnica.DateStart.ToString("dd.MM.yyyy") & " - " & CurObj_Sklad_lista_izdatnica.DateEnd.ToString("dd.MM.yyyy")
            Else
                lbl_period.Text = str_SVI_DOKUMENTI
            End If
            ' DataView.Count counts the rows the view exposes after its row filter, not the rows
            ' of the underlying table.
            lbl_nr.Text = frm_Sklad_List_PrimIzdat_Izdatnica_NrOf_Static & " " & CurObj_Sklad_lista_izdatnica.Result_DView.Count

            ' UKUPNE VRIJEDNOSTI - IZ OBJEKTA SE CITA DATA !!!!! nema nikakve kalkulacije !!!
            Me.lbl_POVRATNA_NAKNADA.Text = InObj.Count_POVRATNA_NAKNADA.ToString("####,##0.00")

            ' The purchase and charge totals below are read from the object as they are, in the
            ' same format, so any change to how they are calculated belongs in the list class.
            Me.lbl_Nabava_OSNOVICA.Text = InObj.Count_Nabava_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Nabava_PDV.Text = InObj.Count_Nabava_PDV.ToString("####,##0.00")
            Me.lbl_Nabava_TOTAL.Text = InObj.Count_Nabava_UKUPNO.ToString("####,##0.00")

            Me.lbl_Zaduzenje_OSNOVICA.Text = InObj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            Me.lbl_Zaduzenje_PDV.Text = InObj.Count_Zaduzenje_PDV.ToString("####,##0.00")
            Me.lbl_Zaduzenje_TOTAL.Text = InObj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00")

            ' Set Grid DATA
            Me.UltraGrid_Main.DataSource = CurObj_Sklad_lista_izdatnica.Result_DView

            ' SORT
            var_CurrentSortByIndex = 1      ' BROJ - Default SORT
            ' Index 1 is the document-number order. Apply also writes the index and caption back
            ' into the list object, so the object keeps the current order together with its data.
            Me.Apply_SortByCurrentIndex()

            ' Postavi Active row na zadnju
            mod_ultra_grid_SelectRow_Last(Me.UltraGrid_Main)
        Catch ex As Exception
            ' If anything fails part way, the labels and grid set before the failure stay as they
            ' are, and only a log entry is written.
            mod_log_ErrorFileWrite("9456004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns var_CurrentSortByIndex into a DataView sort column, the caption in
    ''' lbl_SortByDescription, and the SortBy_Index and SortBy_Description of the list object. Any
    ''' index outside 1 to 4 matches no case, so the sort, label and object stay unchanged. These
    ''' case numbers must stay equal to the SortIndex values built in GetOrderDatatable_IZDATNICE,
    ''' because the sort dialog returns one of those.
    ''' </summary>
    Public Sub Apply_SortByCurrentIndex()
        Try
            Select Case var_CurrentSortByIndex
                Case 1
                    ' A DataView sort string that names no ASC or DESC sorts ascending, so every
                    ' order here runs from smallest to largest.
                    CurObj_Sklad_lista_izdatnica.Result_DView.Sort = "iz_broj"
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_BROJ
                    CurObj_Sklad_lista_izdatnica.SortBy_Index = 1
                    CurObj_Sklad_lista_izdatnica.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_BROJ
                Case 2
                    ' Sorts by the date column. The grid shows it with time, so documents on the
                    ' same day are ordered by their time.
                    CurObj_Sklad_lista_izdatnica.Result_DView.Sort = "iz_datum"
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_NADNEVAK
                    CurObj_Sklad_lista_izdatnica.SortBy_Index = 2
                    CurObj_Sklad_lista_izdatnica.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NADNEVAK
                Case 3
                    ' Sorts by mo_oznaka as text, so values are compared character by character,
                    ' not by any numeric meaning.
                    CurObj_Sklad_lista_izdatnica.Result_DView.Sort = "mo_oznaka"
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_MJESTO_OTPREME
                    CurObj_Sklad_lista_izdatnica.SortBy_Index = 3
                    CurObj_Sklad_lista_izdatnica.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_MJESTO_OTPREME
                Case 4
                    ' count_ukupno is sorted on, but neither grid view unhides it. It must still
                    ' exist in Result_DView, because DataView rejects a sort on an unknown column,
                    ' and that exception ends in this catch.
                    CurObj_Sklad_lista_izdatnica.Result_DView.Sort = "count_ukupno"
                    Me.lbl_SortByDescription.Text = str_REDOSLIJED & " " & str_SortBy_IZNOS
                    CurObj_Sklad_lista_izdatnica.SortBy_Index = 4
                    CurObj_Sklad_lista_izdatnica.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the option table for the sort picker. It has an Int32 SortIndex and a localized
    ''' SortByName, with one row for each case in Apply_SortByCurrentIndex. A new sort option needs
    ''' both a row here and a matching case there. After a logged failure the method returns
    ''' Nothing.
    ''' </summary>
    Public Function GetOrderDatatable_IZDATNICE() As DataTable
        Try
            Dim objDatatable As New DataTable()
            ' The column types are set explicitly so that SortIndex comes back from the picker as
            ' a number the Select Case can match.
            objDatatable.Columns.Add("SortIndex", System.Type.GetType("System.Int32"))
            objDatatable.Columns.Add("SortByName", System.Type.GetType("System.String"))

            objDatatable.Rows.Add(1, str_SortBy_BROJ)
            objDatatable.Rows.Add(2, str_SortBy_NADNEVAK)
            objDatatable.Rows.Add(3, str_SortBy_MJESTO_OTPREME)
            objDatatable.Rows.Add(4, str_SortBy_IZNOS)

            Return objDatatable
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456020" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

#End Region

#Region " GUI Control "

    ' Display_GUI jedino radi inicijalizaciju kontrola !!!!!!!!!!!
    Private Sub Display_GUI()
        Try
            ' Styling only: it uses the shared skin helpers and the program type, and never
            ' touches data, so it is safe to run before SetData.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_nr)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_SortByDescription)

            ' The return-fee total and the three charge totals use the main label style. The three
            ' purchase totals use the description style.
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_POVRATNA_NAKNADA)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Nabava_OSNOVICA)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Nabava_PDV)
            SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Nabava_TOTAL)

            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zaduzenje_OSNOVICA)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zaduzenje_PDV)
            SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zaduzenje_TOTAL)

            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat1)       ' OSNOVICA
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat2)       ' PDV
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat3)       ' UKUPNO
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat4)       ' POVRATNA NAKNADA
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat5)       ' OSNOVICA
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat6)       ' PDV
            SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat7)       ' UKUPNO

            ' The two group headings for the totals use the headline style, not the static style
            ' of the captions above.
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Stat8)
            SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Stat9)

            SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lab_F_options_1)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lab_F_options_2)

            ' GRID
            SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            ' BUTTONS
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Prikaz)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Ispravak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PregledPodataka)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ' BUTTONS GRID
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)

            ' In PC mode the grid fills the form and the keyboard drives everything, so the touch
            ' and navigation buttons are hidden and the F-key hint labels are shown. In any other
            ' mode the buttons are shown and the hint labels are hidden.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                ' GRID 
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                ' Panel GRID UpDown
                Me.Panel_Buttons_UpDown.Visible = False

                ' Dodatno
                Me.Panel_Bottom_Buttons.Visible = False
                Me.UltraButton_Prikaz.Visible = False
                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Ispravak.Visible = False
                Me.UltraButton_Tisak.Visible = False
                Me.UltraButton_PregledPodataka.Visible = False
                Me.UltraButton_Cancel.Visible = False
                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                ' The F-key hints are visible only in this branch, since they describe keys that
                ' only the PC layout relies on.
                Me.lab_F_options_1.Visible = True
                Me.lab_F_options_2.Visible = True
            Else
                ' The else branch sets button visibility again explicitly, so the result does not
                ' depend on the designer's defaults.
                Me.UltraButton_Prikaz.Visible = True
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Ispravak.Visible = True
                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_PregledPodataka.Visible = True
                Me.UltraButton_Cancel.Visible = True
                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True

                Me.lab_F_options_1.Visible = False
                Me.lab_F_options_2.Visible = False
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Spreads the four navigation buttons evenly down the panel with a gap between them, and
    ''' recomputes this on every resize.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Buttons_UpDown.Resize
        Try
            Dim var_Button_Number As Integer = 4

            Dim var_Panel_Height As Integer = Me.Panel_Buttons_UpDown.Height
            ' In VB, "/" gives a Double, and storing it in an Integer rounds to the nearest value,
            ' with halves going to even. For example, a height of 200 with a gap of 5 gives (200 -
            ' 15) / 4 = 46.25, which becomes 46.
            Dim var_Button_Height As Integer = (var_Panel_Height - ((var_Button_Number - 1) * var_RazmakIzmedjuBotuna)) / var_Button_Number

            Me.UltraButton_page_up.Height = var_Button_Height
            Me.UltraButton_up.Height = var_Button_Height
            Me.UltraButton_down.Height = var_Button_Height
            Me.UltraButton_page_down.Height = var_Button_Height

            ' Each button keeps its X position and gets a new Y. With the numbers above, the tops
            ' are at 0, 51, 102 and 153.
            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, var_Button_Height + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, (2 * var_Button_Height) + (2 * var_RazmakIzmedjuBotuna))
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, (3 * var_Button_Height) + (3 * var_RazmakIzmedjuBotuna))
            ' The last button takes whatever height is left, so rounding never leaves a strip
            ' empty or overflows the panel. In the example it becomes 200 - 153 = 47.
            Me.UltraButton_page_down.Height = var_Panel_Height - Me.UltraButton_page_down.Location.Y
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456006" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the six bottom buttons in equal widths with gaps, using the same rounding as the
    ''' vertical panel.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel_Bottom_Buttons.Resize
        Try
            Dim var_Button_Number As Integer = 6

            Dim var_Panel_Width As Integer = Me.Panel_Bottom_Buttons.Width
            ' Example: a width of 600 with a gap of 4 gives (600 - 20) / 6 = 96.67, which rounds
            ' to 97.
            Dim var_Button_Width As Integer = (var_Panel_Width - ((var_Button_Number - 1) * var_RazmakIzmedjuBotuna)) / var_Button_Number

            Me.UltraButton_Prikaz.Width = var_Button_Width
            Me.UltraButton_Redoslijed.Width = var_Button_Width
            Me.UltraButton_Ispravak.Width = var_Button_Width
            Me.UltraButton_PregledPodataka.Width = var_Button_Width
            Me.UltraButton_Tisak.Width = var_Button_Width
            Me.UltraButton_Cancel.Width = var_Button_Width

            ' From left to right the order is Prikaz, Redoslijed, PregledPodataka, Ispravak,
            ' Tisak, Cancel. This differs from the order in which the widths are set just above.
            ' With the example numbers, the left edges are at 0, 101, 202, 303, 404 and 505.
            Me.UltraButton_Prikaz.Location = New Point(0, Me.UltraButton_Prikaz.Location.Y)
            Me.UltraButton_Redoslijed.Location = New Point(var_Button_Width + var_RazmakIzmedjuBotuna, Me.UltraButton_Redoslijed.Location.Y)
            Me.UltraButton_PregledPodataka.Location = New Point((2 * var_Button_Width) + (2 * var_RazmakIzmedjuBotuna), Me.UltraButton_PregledPodataka.Location.Y)
            Me.UltraButton_Ispravak.Location = New Point((3 * var_Button_Width) + (3 * var_RazmakIzmedjuBotuna), Me.UltraButton_Ispravak.Location.Y)
            Me.UltraButton_Tisak.Location = New Point((4 * var_Button_Width) + (4 * var_RazmakIzmedjuBotuna), Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point((5 * var_Button_Width) + (5 * var_RazmakIzmedjuBotuna), Me.UltraButton_Cancel.Location.Y)
            ' Cancel takes the remaining width so the row ends exactly at the panel edge. In the
            ' example that is 600 - 505 = 95, which takes up the rounding.
            Me.UltraButton_Cancel.Width = var_Panel_Width - Me.UltraButton_Cancel.Location.X
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456007" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " Ultragrid handling "

    Private Sub UltraGrid_Main_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' Selects each row as it becomes active, so keyboard and navigation-button moves
            ' highlight the row that the edit, detail and print actions will use.
            Me.UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Analiziraj svaki stupac i zakljucaj ga
            ' Postavi vidljivost stupaca i opcije grupiranja
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_Main)

            ' The band caption is hidden and only the column headers are shown.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeadersVisible = True

            ' Two header lines let the headers built from two strings joined with vbCrLf show both
            ' parts.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).ColHeaderLines = 2
            Me.UltraGrid_Main.DisplayLayout.Bands(0).GroupHeaderLines = 2

            ' Set Appereance for specific column
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_broj", str_GridHeader_BROJ, "", 50, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            ' The date column shows day, month, year, hours and minutes. The columns formatted
            ' "N2" show two decimals with culture group separators.
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_datum", str_GridHeader_DATUM, "dd.MM.yyyy HH:mm", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "mo_oznaka", str_GridHeader_UD_LOKACIJA, "", 90, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_opis", str_GridHeader_OPIS, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_napomena", str_GridHeader_NAPOMENA, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_tot_pros_nab_vpc", str_GridHeader_UKUPNO_PO_NAB_VPC_1 & vbCrLf & str_GridHeader_UKUPNO_PO_NAB_VPC_2, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 5)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_tot_pov_naknada", str_GridHeader_POVR_NAK_1 & vbCrLf & str_GridHeader_POVR_NAK_2, "N2", 70, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_vpc", str_GridHeader_OSNOVICA, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 7)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_pdv", str_GridHeader_PDV, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 8)
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_Main, "iz_mpc", str_GridHeader_UKUPNO, "N2", 80, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 9)

            ' SET VIEWS
            Me.var_ListView_Index = 2
            ' The index is set to 2 before view 1 is applied, so the next F1 or Prikaz switches to
            ' view 2.
            Me.UltraGrid_Main_SETVIEW_IZDATNICE_1()

        Catch ex As Exception
            mod_log_ErrorFileWrite("9456009" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Full view: it first hides every column by index, then unhides ten named columns and sets
    ''' their widths. Columns not named here stay hidden, including iz_id_pk, which the edit and
    ''' detail actions read. A lookup by a name that Result_DView lacks throws, and the exception is
    ''' logged.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_IZDATNICE_1()
        Try
            Dim var_number_of_columns As Integer
            Dim i As Integer

            ' Count - 1 gives the last zero-based index. With no columns the loop runs zero times.
            var_number_of_columns = Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count - 1
            For i = 0 To var_number_of_columns
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next

            ' AFTER SETING ALL HIDDEN, VISIBLE ONLY DESIRED FIELDS
            ' Prikazi odabrane kolone
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_datum").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_opis").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("mo_oznaka").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_napomena").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_tot_pros_nab_vpc").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_tot_pov_naknada").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_vpc").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_pdv").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_mpc").Hidden = False

            ' These widths override the ones passed in InitializeLayout while this view is active.
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_broj").Width = 40
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_datum").Width = 110
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_opis").Width = 110
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("mo_oznaka").Width = 110
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_napomena").Width = 110
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_tot_pros_nab_vpc").Width = 90
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_tot_pov_naknada").Width = 70
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_vpc").Width = 90
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_pdv").Width = 90
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_mpc").Width = 90

        Catch ex As Exception
            mod_log_ErrorFileWrite("9456010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Compact view: six columns, without the three amount-breakdown columns and the return fee.
    ''' Description and note are widened to 200 and 180 to use the freed space.
    ''' </summary>
    Public Sub UltraGrid_Main_SETVIEW_IZDATNICE_2()
        Try
            Dim var_number_of_columns As Integer
            Dim i As Integer

            var_number_of_columns = Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns.Count - 1
            ' All columns are hidden first again, so columns shown by view 1 do not carry over.
            For i = 0 To var_number_of_columns
                Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns(i).Hidden = True
            Next

            ' AFTER SETING ALL HIDDEN, VISIBLE ONLY DESIRED FIELDS
            ' Prikazi odabrane kolone

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_broj").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_datum").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_opis").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("mo_oznaka").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_napomena").Hidden = False
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_mpc").Hidden = False

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_broj").Width = 50
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_datum").Width = 110
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_opis").Width = 200
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("mo_oznaka").Width = 110

            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_napomena").Width = 180
            Me.UltraGrid_Main.DisplayLayout.Bands(0).Columns("iz_mpc").Width = 80

        Catch ex As Exception
            mod_log_ErrorFileWrite("9456011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four navigation buttons. It passes the clicked control's Name to the
    ''' shared helper, so renaming any of these buttons changes the string the helper receives.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_page_down.Click, UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click
        Try
            Dim btn As Infragistics.Win.Misc.UltraButton
            btn = CType(sender, Infragistics.Win.Misc.UltraButton)
            mod_ultra_grid_NavigateBtnPresseed(Me.UltraGrid_Main, btn.Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The button clicks below only forward to the same StartOption methods as the keys, so
    ''' behaviour changes belong there.
    ''' </summary>
    Private Sub UltraButton_Prikaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Prikaz.Click
        Try
            Me.StartOption_PRIKAZ()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456013" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Redoslijed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Redoslijed.Click
        Try
            Me.StartOption_IZDATNICA_REDOSLIJED()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Ispravak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Ispravak.Click
        Try
            Me.StartOption_IZDATNICA_ISPRAVAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_Tisak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Tisak.Click
        Try
            Me.StartOption_IZDATNICA_TISAK()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraButton_PregledPodataka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_PregledPodataka.Click
        Try
            Me.StartOption_IZDATNICA_PREGLED_PODATAKA()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Has the same effect as Escape: the dialog closes and returns Cancel.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456018" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " Start Option "

    ''' <summary>
    ''' Toggles the column view. When the index is 1, view 1 is applied and the index becomes 2. For
    ''' any other value, including the starting 0, view 2 is applied and the index becomes 1. So
    ''' after InitializeLayout the presses alternate: view 2, view 1, view 2.
    ''' </summary>
    Public Sub StartOption_PRIKAZ()
        Try
            Select Case var_ListView_Index
                Case 1
                    Me.UltraGrid_Main_SETVIEW_IZDATNICE_1()
                    var_ListView_Index = 2
                Case Else
                    Me.UltraGrid_Main_SETVIEW_IZDATNICE_2()
                    var_ListView_Index = 1
            End Select
        Catch ex As Exception
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sort picker as a modal dialog filled from GetOrderDatatable_IZDATNICE. Only an OK
    ''' result changes the order. Any other result leaves the current sort in place.
    ''' </summary>
    Public Sub StartOption_IZDATNICA_REDOSLIJED()
        Try
            Dim cur_sel_sort_form As New frm_Pub_LIST_SELECT_SORTBY
            cur_sel_sort_form.SetData(Me.GetOrderDatatable_IZDATNICE)
            cur_sel_sort_form.ShowDialog()
            If cur_sel_sort_form.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The SortIndex cell value is converted implicitly to Integer. It then passes
                ' through the same Select Case as the default sort.
                Me.var_CurrentSortByIndex = cur_sel_sort_form.sel_SortByRow.Cells("SortIndex").Value
                Me.Apply_SortByCurrentIndex()
            End If
        Catch ex As Exception
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_IZDATNICA_ISPRAVAK()
        Try
            ' With no active row the request does nothing and no message is shown.
            If Not (Me.UltraGrid_Main.ActiveRow Is Nothing) Then
                Dim msgBox As New frm_Pub_MESSAGEBOX(frm_Sklad_List_PrimIzdat_Izdatnica_MsgBox_ISPRAVAK, Enum_MessageBox.MSG_QUESTION)
                msgBox.ShowDialog()
                ' Any answer other than OK abandons the edit before the database is touched.
                If msgBox.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

                '#########################################################################################
                Dim cur_row As Infragistics.Win.UltraWinGrid.UltraGridRow

                cur_row = Me.UltraGrid_Main.ActiveRow
                ' The key comes from the hidden iz_id_pk column of the active row, through the
                ' shared DB-to-app integer helper.
                Dim var_iz_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(cur_row.Cells("iz_id_pk").Value)

                Dim var_WRITE_Mode_Result As Integer

                ' A result of 1 means write mode was granted. The form then closes with Retry, and
                ' the caller must act on that. Any other result shows an error and keeps the list
                ' open.
                var_WRITE_Mode_Result = var_DatabaseObject.DBase_Skladiste_Set_IZDATNICA_WRITE_MODE(var_iz_id_pk)
                If var_WRITE_Mode_Result = 1 Then
                    Me.DialogResult = Windows.Forms.DialogResult.Retry
                Else
                    Dim msgBox1 As New frm_Pub_MESSAGEBOX(frm_Sklad_List_PrimIzdat_Izdatnica_MsgBox_IZMJENA_NOT_OK, Enum_MessageBox.MSG_ERROR)
                    msgBox1.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the document again from the database by its key and opens it in the item form in
    ''' read-only mode, with the exit message for leaving without saving. Nothing comes back from
    ''' that form to refresh this list. With no active row the method does nothing.
    ''' </summary>
    Public Sub StartOption_IZDATNICA_PREGLED_PODATAKA()
        Try
            If Not (Me.UltraGrid_Main.ActiveRow Is Nothing) Then
                Dim cur_row As Infragistics.Win.UltraWinGrid.UltraGridRow
                cur_row = Me.UltraGrid_Main.ActiveRow
                Dim var_iz_id_pk As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(cur_row.Cells("iz_id_pk").Value)

                Dim cur_objSklad_IZDATNICA_Item As cls_sklad_IZDATNICA_Item = var_DatabaseObject.DBase_Skladiste_Get_IZDATNICA_BY_ID(var_iz_id_pk)

                ' Show Form
                Dim cur_form_sklad_PRIMKA_Item As New frm_Skladiste_IZDATNICA_Item

                ' FORM with EXIT_BEZ_SNIMANJA_PROMJENA
                cur_form_sklad_PRIMKA_Item.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_BEZ_SNIMANJA_PROMJENA
                cur_form_sklad_PRIMKA_Item.enum_FormMode = Enum_DialogMode.VIEW_READONLY
                cur_form_sklad_PRIMKA_Item.SetData(cur_objSklad_IZDATNICA_Item)
                cur_form_sklad_PRIMKA_Item.ShowDialog()
            End If
        Catch ex As Exception
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456024" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region " Printing "

#Region " Main     -   Print, A4, PDF, EXCEL, EMAIL "

    ''' <summary>
    ''' Requires an active row, even though every output below works on the whole list object and
    ''' not on that row. The picker's v_Selected_Index picks the output: 1 POS, 2 A4, 3 PDF, 4
    ''' Excel, 5 email. Any other value does nothing.
    ''' </summary>
    Public Sub StartOption_IZDATNICA_TISAK()
        Try
            If (Me.UltraGrid_Main.ActiveRow Is Nothing) Then Exit Sub

            Dim cur_form_select_print_media As New frm_Pub_PRINT_SELECT
            cur_form_select_print_media.ShowDialog()
            ' Repaints this form and processes pending messages after the picker closes, so the
            ' area it covered is redrawn before output work starts.
            Me.Refresh()
            Windows.Forms.Application.DoEvents()

            Select Case cur_form_select_print_media.v_Selected_Index
                Case 1
                    Me.StartOption_LISTA_IZDATNICA_PRINT_POS()
                Case 2
                    Me.StartOption_LISTA_IZDATNICA_PRINT_A4()
                Case 3
                    Me.StartOption_LISTA_IZDATNICA_CREATE_PDF()
                Case 4
                    Me.StartOption_LISTA_IZDATNICA_CREATE_EXCEL()
                Case 5
                    Me.StartOption_LISTA_IZDATNICA_EMAIL_SEND()
            End Select
        Catch ex As Exception
            ' Unlike most StartOption methods, this one only logs a failure and shows no message
            ' box.
            mod_log_ErrorFileWrite("9456025" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LISTA_IZDATNICA_PRINT_POS()
        Try
            ' The POS print form receives the POS printer configuration and the overall charge
            ' total. The list object and print index are then set on it before it is shown.
            Dim PrintObject As New frm_Pub_PRINT_POS(varConfig_PRINTER_POS, Me.CurObj_Sklad_lista_izdatnica.Count_Zaduzenje_UKUPNO)
            PrintObject.SetPrintObjectAndIndex(Me.CurObj_Sklad_lista_izdatnica, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA)
            PrintObject.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456026" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LISTA_IZDATNICA_PRINT_A4()
        Try
            ' First Show Form 
            Dim frm_media_print As New frm_Pub_PRINT_A4
            ' StartPrint gets the list object and print index before the form is shown modally.
            frm_media_print.StartPrint(Me.CurObj_Sklad_lista_izdatnica, Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA)
            frm_media_print.ShowDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("9456027" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The file name is the business premises code and device code, each trimmed and joined by an
    ''' underscore, then the report title and, for a dated list, start and end as dd.MM.yyyy joined
    ''' by a hyphen. The Excel and email methods build the same name, so a format change must be
    ''' made in all three.
    ''' </summary>
    Public Sub StartOption_LISTA_IZDATNICA_CREATE_PDF()
        Try
            Dim PDFName As String

            ' Prepare PDF
            If Me.CurObj_Sklad_lista_izdatnica.IsAll = False Then
                PDFName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_IZDATNICE & " " & Me.CurObj_Sklad_lista_izdatnica.DateStart.ToString("dd.MM.yyyy") & "-" & Me.CurObj_Sklad_lista_izdatnica.DateEnd.ToString("dd.MM.yyyy")
            Else
                PDFName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_IZDATNICE
            End If

            ' Znaci da radi CreatePdf u Report objektu pa ide u print objekat
            mod_print_pdf_CREATE_PDF(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA, PDFName, Me.CurObj_Sklad_lista_izdatnica)
        Catch ex As Exception
            ' The export methods show only ex.Message, not the full trace. The full trace still
            ' goes to the log.
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456028" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LISTA_IZDATNICA_CREATE_EXCEL()
        Try
            Dim ExcelName As String

            ' Prepare Excel
            If Me.CurObj_Sklad_lista_izdatnica.IsAll = False Then
                ExcelName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_IZDATNICE & " " & Me.CurObj_Sklad_lista_izdatnica.DateStart.ToString("dd.MM.yyyy") & "-" & Me.CurObj_Sklad_lista_izdatnica.DateEnd.ToString("dd.MM.yyyy")
            Else
                ExcelName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_IZDATNICE
            End If

            ' Besides the list object, the Excel export gets the grid, unlike the PDF and email
            ' paths.
            mod_print_excel_CREATE_EXCEL(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA, ExcelName, Me.CurObj_Sklad_lista_izdatnica, Me.UltraGrid_Main)
        Catch ex As Exception
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_LISTA_IZDATNICA_EMAIL_SEND()
        Try
            Dim PDFName As String

            ' Prepare PDF
            If Me.CurObj_Sklad_lista_izdatnica.IsAll = False Then
                PDFName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_IZDATNICE & " " & Me.CurObj_Sklad_lista_izdatnica.DateStart.ToString("dd.MM.yyyy") & "-" & Me.CurObj_Sklad_lista_izdatnica.DateEnd.ToString("dd.MM.yyyy")
            Else
                PDFName = varConfig_FISKALIZACIJA.v_PoslProstor.Trim & "_" & varConfig_FISKALIZACIJA.v_NapUredaj.Trim & " " & str_Report_Title_LISTA_IZDATNICE
            End If

            ' The email path gets a name built like the PDF name, with the same index and list
            ' object as the PDF export.
            mod_print_email_EMAIL_SEND(Enum_PrintIndex.PRINT_SKLADISTE_LISTA_IZDATNICA, PDFName, Me.CurObj_Sklad_lista_izdatnica)
        Catch ex As Exception
            Dim msgBox As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgBox.ShowDialog()
            mod_log_ErrorFileWrite("9456030" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#End Region

End Class
