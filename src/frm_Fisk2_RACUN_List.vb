''' <summary>
''' Liste E-racuna (fiskalizacija 2): svi E-racuni razdoblja, E-racuni na cekanju i transakcijski racuni
''' za tvrtke (status POSLANO / IZUZETO, ostali prazni). Vrsta liste je var_Enum_ERacun_List upita.
''' F9 salje E-racun aktivnog retka posredniku: Moj-eRacun (ERacun_Send_MOJ_E_RACUN, ID i posrednik se
''' zapisuju u bazu), za ePoslovanje se otvara radni prostor posrednika. Nakon slanja lista se ponovo ucitava.
''' </summary>
Public Class frm_Fisk2_RACUN_List

    ''' <summary>
    ''' This holds both the query parameters and the result table. SetData and Reload_LISTA replace
    ''' it, and Reload_LISTA reruns the query from its stored parameters.
    ''' </summary>
    Private CurObj As cls_preg_Racuni_FISK2

    Public Sub New()
        Try
            InitializeComponent()
            ' A shared helper styles the grid, the labels and both button panels. Only the texts
            ' specific to this list are set after it.
            mod_manag_racun_SET_GUI(Me, UltraGrid_Main, lbl_main, lbl_description, lbl_Stat_1, lbl_TOTAL, {lab_F_options_1, lab_F_options_2}, Panel_Buttons_UpDown, Panel_Bottom_Buttons)
            lbl_Stat_1.Text = str_PT_UKUPNO
            UltraButton_Pretraga.Text = str_Btn_PRETRAGA
            UltraButton_Detalji.Text = str_Btn_DETALJI_RACUNA
            UltraButton_Slanje.Text = str_Btn_SLANJE_E_RACUNA
            lab_F_options_1.Text = "F1 - Pretraga    F9 - Slanje E-računa"
            lab_F_options_2.Text = "ENTER - Detalji računa    ESC - Izlaz"
        Catch ex As Exception
            mod_log_ErrorFileWrite("47080000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Fisk2_RACUN_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F9 and ENTER are marked handled so the grid does not process them as well. F1 opens the
        ' shared search over the grid.
        Select Case e.KeyCode
            Case Keys.F1
                mod_manag_racun_PRETRAGA(UltraGrid_Main)
            Case Keys.F9
                e.Handled = True
                StartOption_SLANJE()
            Case Keys.Enter
                e.Handled = True
                mod_manag_racun_DETALJI(UltraGrid_Main)
            Case Keys.Escape
                Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

    ''' <summary>
    ''' The grid is bound to the table's DefaultView sorted by rz_vrijeme, so the count shown in the
    ''' description is the row count of that view.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_preg_Racuni_FISK2)
        Try
            CurObj = inObj
            CurObj.ListaRacuna_DView = CurObj.ListaRacuna_DTable.DefaultView
            CurObj.ListaRacuna_DView.Sort = "rz_vrijeme"
            UltraGrid_Main.DataSource = CurObj.ListaRacuna_DView

            Dim tmp_Naslov As String = ""
            Dim tmp_Opis As String = ""
            ' Only the period list adds a description prefix, the date range in dd.MM.yyyy form.
            ' Any list kind outside these three cases leaves the title empty.
            Select Case CurObj.var_Enum_ERacun_List
                Case Enum_ERACUN_LIST.SVI_RACUNI_U_PERIODU
                    tmp_Naslov = str_UC_Admin_tool_man_E_RACUNI_PERIOD
                    tmp_Opis = str_ZA_PERIOD & " " & CurObj.Query_Day_START.ToString("dd.MM.yyyy") & " - " & CurObj.Query_Day_END.ToString("dd.MM.yyyy") & "    "
                Case Enum_ERACUN_LIST.RACUNI_U_CEKANJU
                    tmp_Naslov = str_UC_Admin_tool_man_E_RACUNI_CEKANJE
                Case Enum_ERACUN_LIST.SVI_RACUNI_ZA_TVRTKE
                    tmp_Naslov = str_UC_Admin_tool_man_E_RACUNI_TRANS_RACUNI_ZA_TVRTKE
            End Select
            Me.Text = tmp_Naslov
            lbl_main.Text = tmp_Naslov.ToUpper
            lbl_description.Text = tmp_Opis & frmPregledi_GridCaption & ": " & CStr(CurObj.ListaRacuna_DView.Count)
            ' The total is shown with group separators and two decimals, for example 1234.5
            ' becomes "1,234.50" under a culture that uses those separators.
            lbl_TOTAL.Text = CurObj.TOT_Total.ToString("####,##0.00")
            mod_ultra_grid_SelectRow_First(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47080001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Isti upit kao kod otvaranja liste; kod transakcijskih racuna za tvrtke status ostaje samo POSLANO
    ''' ili IZUZETO, ostali se brisu.
    ''' </summary>
    Private Sub Reload_LISTA(ByVal in_ID As Integer)
        ' The whole list is reloaded with the parameters CurObj already carries, so a sent invoice
        ' shows its new status.
        CurObj = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(CurObj)
        If CurObj.var_Enum_ERacun_List = Enum_ERACUN_LIST.SVI_RACUNI_ZA_TVRTKE Then
            ' For the companies list, any status other than POSLANO or IZUZETO is set to DBNull
            ' here, so those rows show an empty status.
            For Each row As DataRow In CurObj.ListaRacuna_DTable.Rows
                Dim tmp_Status As String = mod_convert_data_DB_To_APP_Get_TEXT(row("rz_fis2_status_bpos"))
                If tmp_Status <> "POSLANO" And tmp_Status <> "IZUZETO" Then row("rz_fis2_status_bpos") = DBNull.Value
            Next
        End If
        SetData(CurObj)
        ' The row with the given rz_id_pk is re-selected. After ePoslovanje, -1 is passed because
        ' no single invoice was sent from here.
        mod_ultra_grid_SelectRow(UltraGrid_Main, "rz_id_pk", in_ID)
    End Sub

    Public Sub StartOption_SLANJE()
        Try
            ' The provider decides the path. MER falls through to the send steps below.
            ' ePoslovanje opens its own window, reloads the list and returns. Any other value
            ' shows an error and returns.
            Select Case varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider_Index
                Case Module8_MER.Enum_ERACUN_PROVIDERI.MER
                Case Module8_MER.Enum_ERACUN_PROVIDERI.E_POSLOVANJE
                    Dim eposl As New Frm_Eracun_Eposlovanje_MAIN
                    eposl.ShowDialog()
                    Reload_LISTA(-1)
                    Exit Sub
                Case Else
                    Dim msg1 As New frm_Pub_MESSAGEBOX("Opcija nije dozvoljena! Nije definiran ERačun posrednik!", Enum_MessageBox.MSG_ERROR)
                    msg1.ShowDialog()
                    Exit Sub
            End Select

            ' This is the invoice of the active grid row. With no active invoice nothing happens.
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub
            ' A non-empty Fisk2_ID means the invoice already went out, so it is not sent a second
            ' time.
            If RacunObj.Fisk2_ID <> "" Then
                Dim frm_Info As New frm_Pub_MESSAGEBOX("eRačun je već poslan (ID " & RacunObj.Fisk2_ID & ").", Enum_MessageBox.MSG_INFO)
                frm_Info.ShowDialog()
                Exit Sub
            End If
            ' An invoice without a business process takes the configured default before it is
            ' validated.
            If RacunObj.Fisk2_POSLOVNI_PROCES = "" Then RacunObj.Fisk2_POSLOVNI_PROCES = varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE.var_CONFIG_ERacun_POSLOVNI_PROCES_DEFAULT

            ' The validator returns an empty string when the invoice may be sent, otherwise a
            ' message that stops the send.
            Dim tmp_Poruka As String = mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun(RacunObj)
            If tmp_Poruka <> "" Then
                Dim frm_Err As New frm_Pub_MESSAGEBOX(tmp_Poruka, Enum_MessageBox.MSG_ERROR)
                frm_Err.ShowDialog()
                Exit Sub
            End If
            ' When options are enabled, the attachments dialog must end with OK, or the send is
            ' abandoned.
            If varConfig_EXT_SUSTAVI_ERACUN_POSTAVKE.var_CONFIG_ERacun_PRIKAZ_OPCIJA Then
                Dim frm_Opcije As New Frm_ERacun_Attachments
                frm_Opcije.setData(RacunObj)
                frm_Opcije.ShowDialog()
                If frm_Opcije.DialogResult <> DialogResult.OK Then Exit Sub
            End If

            ' The wait cursor covers only the provider call. The Catch block resets it too, so an
            ' exception does not leave it on.
            Cursor.Current = Cursors.WaitCursor
            RacunObj = ERacun_Send_MOJ_E_RACUN(RacunObj)
            Cursor.Current = Cursors.Default
            ' A provider error stops the send before the database is touched, so a failed send
            ' leaves no ID stored.
            If RacunObj.Fisk2_ERROR <> "" Then
                Dim frm_Err As New frm_Pub_MESSAGEBOX(RacunObj.Fisk2_ERROR, Enum_MessageBox.MSG_ERROR)
                frm_Err.ShowDialog()
                Exit Sub
            End If

            ' The returned ID is saved before the reload, so the refreshed list already shows the
            ' invoice as sent.
            var_DatabaseObject.DBase_Djelatnik_Update_RACUN_FISKAL_2(RacunObj)
            Dim frm_OK As New frm_Pub_MESSAGEBOX("eRačun " & RacunObj.Racun_Full_Nr & " je poslan. ID eRačuna: " & RacunObj.Fisk2_ID, Enum_MessageBox.MSG_INFO)
            frm_OK.ShowDialog()
            Reload_LISTA(RacunObj.Racun_ID)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            Dim frm_Err As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm_Err.ShowDialog()
            mod_log_ErrorFileWrite("47080002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            ' Two appearance helpers are applied in turn each time the grid lays out its bands.
            mod_ultra_grid_racun_SetAppereance_BillList_FULL(UltraGrid_Main)
            mod_ultra_grid_racun_SetAppereance_BillList_MAIN_7(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47080003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            ' The activated row is also marked selected. An exception, for example when there is
            ' no active row, is ignored.
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        ' The four navigation buttons are re-laid out whenever their panel changes size.
        mod_manag_racun_RESIZE_BUTTONS(Panel_Buttons_UpDown, {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}, True)
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        ' The bottom buttons are re-laid out whenever their panel changes size.
        mod_manag_racun_RESIZE_BUTTONS(Panel_Bottom_Buttons, {UltraButton_Pretraga, UltraButton_Detalji, UltraButton_Slanje, UltraButton_Cancel}, False)
    End Sub

    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        ' The pressed button's Name tells the helper which page or row step to take in the grid.
        mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
    End Sub

    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Pretraga.Click, UltraButton_Detalji.Click, UltraButton_Slanje.Click, UltraButton_Cancel.Click
        ' The shared click handler dispatches on the control Name, so these strings must match the
        ' designer names.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "UltraButton_Pretraga" : mod_manag_racun_PRETRAGA(UltraGrid_Main)
            Case "UltraButton_Detalji" : mod_manag_racun_DETALJI(UltraGrid_Main)
            Case "UltraButton_Slanje" : StartOption_SLANJE()
            Case "UltraButton_Cancel" : Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

End Class
