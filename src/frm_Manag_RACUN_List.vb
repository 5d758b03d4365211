''' <summary>
''' Uredivanje izdanih racuna. Kontrolni centar (storniranje, izmjena nacina placanja) radi nad svim
''' racunima, blagajna (izbornik uredivanja racuna) nad racunima radnog dana. Enum_UredivanjeRacunaIndex
''' odreduje glavnu akciju (F9): STORNIRANJE izdaje storno racun, IZMJENA_PLACANJA stornira racun i izdaje
''' novi s odabranim nacinom placanja, UCITAVANJE_STORNO_RACUNA vraca odabrani racun u Sel_BillObj i
''' zatvara formu s Retry. Novi racuni se snimaju, fiskaliziraju i ispisuju kroz
''' mod_Zakljucak_SNIMI_FISKALIZIRAJ_ISPISI; storno racun nosi oznaku "S" i poveznicu na izvorni racun, a
''' izvorni racun poveznicu na storno (Management_Update_RACUN_ARCHIVE_POVEZNICA). Administrator jos mijenja
''' tvrtku, osobu, napomenu i nadnevke racuna (Management_Update_RACUN_*).
''' </summary>
Public Class frm_Manag_RACUN_List

    Public DjelatnikObj As cls_osn_DJELATNIK_Item
    Public Enum_UserIndex As Enum_USER_WORK_INDEX = Enum_USER_WORK_INDEX.ADMINISTRATOR
    Public Enum_UredivanjeRacunaIndex As Enum_UREDIVANJE_RACUNA_INDEX = Enum_UREDIVANJE_RACUNA_INDEX.STORNIRANJE
    ''' <summary>
    ''' Racun odabran za ucitavanje (UCITAVANJE_STORNO_RACUNA); postavlja se prije DialogResult Retry.
    ''' </summary>
    Public Sel_BillObj As cls_main_RACUN

    Private CurObj As cls_preg_Racuni_MAIN

    ''' <summary>
    ''' The constructor only builds the GUI; the list stays empty until the caller sets the index
    ''' fields and calls SetData. Any exception is logged under its own code and swallowed, so the
    ''' form can still open with the layout only partly applied.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            mod_manag_racun_SET_GUI(Me, UltraGrid_Main, lbl_main, lbl_description, lbl_Stat_1, lbl_TOTAL, {lab_F_options_1, lab_F_options_2}, Panel_Buttons_UpDown, Panel_Bottom_Buttons)
            lbl_Stat_1.Text = str_PT_UKUPNO
            UltraButton_Pretraga.Text = str_Btn_PRETRAGA
            UltraButton_Detalji.Text = str_Btn_DETALJI_RACUNA
            UltraButton_Napomena.Text = str_Btn_NAPOMENA
        Catch ex As Exception
            mod_log_ErrorFileWrite("47020000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F3 to F6 are routed for every user, and the StartOption methods themselves refuse
    ''' non-administrators. F9 and Enter are marked handled so the key goes no further once the
    ''' action or detail view has run. Escape sets DialogResult, which closes the form when it is
    ''' shown modally.
    ''' </summary>
    Private Sub frm_Manag_RACUN_List_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    mod_manag_racun_PRETRAGA(UltraGrid_Main)
                Case Keys.F3
                    StartOption_TVRTKA()
                Case Keys.F4
                    StartOption_OSOBA()
                Case Keys.F5
                    StartOption_NAPOMENA()
                Case Keys.F6
                    StartOption_NADNEVCI()
                Case Keys.F9
                    e.Handled = True
                    StartOption_AKCIJA()
                Case Keys.Enter
                    e.Handled = True
                    mod_manag_racun_DETALJI(UltraGrid_Main)
                Case Keys.Escape
                    Me.DialogResult = DialogResult.Cancel
            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("47020001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enum_UserIndex i Enum_UredivanjeRacunaIndex moraju biti postavljeni prije poziva: o njima ovise
    ''' naslov, glavna akcija i (samo administrator) opcije izmjene zaglavlja racuna.
    ''' </summary>
    Public Sub SetData(ByVal inObj As cls_preg_Racuni_MAIN)
        ' Every later refresh goes back through this method (Reload_LISTA calls it again), so
        ' title, buttons, hotkey text, sort, totals and the first-row selection are rebuilt each
        ' time.
        Try
            CurObj = inObj
            ' An existing view is kept, so whatever the caller set on it stays. Only a missing
            ' view is replaced by the table's DefaultView.
            If CurObj.ListaRacuna_DView Is Nothing Then CurObj.ListaRacuna_DView = CurObj.ListaRacuna_DTable.DefaultView
            ' najnoviji racuni na vrhu
            CurObj.ListaRacuna_DView.Sort = "rz_vrijeme DESC"
            ' This text is what Display_TOTAL shows after the row count, so it must stay in step
            ' with the Sort set just above.
            CurObj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME
            UltraGrid_Main.DataSource = CurObj.ListaRacuna_DView

            ' If the index is none of the three cases, this stays empty, and both the action
            ' button and the "F9 - " hint are left without text.
            Dim tmp_Akcija As String = ""
            Select Case Enum_UredivanjeRacunaIndex
                Case Enum_UREDIVANJE_RACUNA_INDEX.STORNIRANJE
                    lbl_main.Text = str_UC_Admin_tool_man_RACUN_STORNIRANJE.ToUpper
                    tmp_Akcija = "Storniranje"
                Case Enum_UREDIVANJE_RACUNA_INDEX.IZMJENA_PLACANJA
                    lbl_main.Text = str_UC_Admin_tool_man_RACUN_IZMJENA_PLACANJA.ToUpper
                    tmp_Akcija = "Izmjena plaćanja"
                Case Enum_UREDIVANJE_RACUNA_INDEX.UCITAVANJE_STORNO_RACUNA
                    lbl_main.Text = str_frmUserTools_Option_UCITAVANJE_STORNO_RACUNA.ToUpper
                    tmp_Akcija = str_Btn_IMPORT_RACUN
            End Select
            Me.Text = lbl_main.Text
            UltraButton_Akcija.Text = tmp_Akcija

            ' zaglavlje racuna mijenja samo administrator
            Dim isAdmin As Boolean = (Enum_UserIndex = Enum_USER_WORK_INDEX.ADMINISTRATOR)
            ' Hiding these buttons does not block F3 to F6 or the Public StartOption methods.
            ' Zaglavlje_DOZVOLJENO repeats the same administrator check inside each of them.
            UltraButton_Tvrtka.Visible = isAdmin
            UltraButton_Osoba.Visible = isAdmin
            UltraButton_Napomena.Visible = isAdmin
            UltraButton_Dospijece.Visible = isAdmin
            If isAdmin Then
                ' The hotkey hint lists the header options only for an administrator, matching the
                ' buttons made visible above.
                lab_F_options_1.Text = "F1 - Pretraga    F3 - Tvrtka    F4 - Osoba    F5 - Napomena    F6 - Nadnevci"
            Else
                lab_F_options_1.Text = "F1 - Pretraga"
            End If
            lab_F_options_2.Text = "F9 - " & tmp_Akcija & "    ENTER - Detalji računa    ESC - Izlaz"

            ' The view is sorted by rz_vrijeme DESC, so the first row selected here is the newest
            ' bill. Reload_LISTA later moves the selection to a specific bill.
            Call Display_TOTAL()
            mod_ultra_grid_SelectRow_First(UltraGrid_Main)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47020002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The row count comes from the view, not the table, so it reflects whatever the view currently
    ''' shows. The total is formatted with the current culture's separators. For example, 1234567.5
    ''' becomes "1,234,567.50" with an English culture.
    ''' </summary>
    Private Sub Display_TOTAL()
        lbl_TOTAL.Text = CurObj.TOT_Total.ToString("####,##0.00")
        lbl_description.Text = frmPregledi_GridCaption & ": " & CStr(CurObj.ListaRacuna_DView.Count) & "    " & CurObj.SortBy_Description
    End Sub

    ''' <summary>
    ''' Lista se ponovo ucitava istim upitom kojim ju je otvorio pozivatelj (blagajna: racuni radnog dana,
    ''' kontrolni centar: svi racuni) i odabire se racun in_ID.
    ''' </summary>
    Private Sub Reload_LISTA(ByVal in_ID As Integer)
        ' A cashier reloads only the working day that mod_public_Get_NadnevakRada_From_DateTime
        ' derives from the current time. Every other user index reloads all bills, so the list
        ' matches the one the caller originally opened.
        If Enum_UserIndex = Enum_USER_WORK_INDEX.DJELATNIK Then
            Dim Lista As cls_preg_Racuni_DNEVNA_List = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_DNEVNO(mod_public_Get_NadnevakRada_From_DateTime(Now))
            ' The daily list's table is copied into CurObj, while the other branch takes the
            ' returned table as it is.
            CurObj.ListaRacuna_DTable = Lista.ListaRacuna_DTable.Copy
            CurObj.TOT_Total = Lista.TOT_Total
        Else
            Dim Lista As cls_preg_Racuni_MAIN = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI()
            CurObj.ListaRacuna_DTable = Lista.ListaRacuna_DTable
            CurObj.TOT_Total = Lista.TOT_Total
        End If
        ' The view is taken fresh from the newly assigned table, so the previous view's settings
        ' are not carried over. SetData then reapplies the time sort to it.
        CurObj.ListaRacuna_DView = CurObj.ListaRacuna_DTable.DefaultView
        SetData(CurObj)
        ' SetData has just selected the first row. This call then moves the selection to the bill
        ' whose rz_id_pk equals in_ID, for example the storno or replacement bill just issued.
        mod_ultra_grid_SelectRow(UltraGrid_Main, "rz_id_pk", in_ID)
    End Sub

#Region "GUI"

    ''' <summary>
    ''' All columns are first hidden and made read-only. Then exactly ten are shown, each with a
    ''' header, format, width, header and cell alignment, and a position from 0 to 9. Any new column
    ''' from the query stays hidden until it is added here.
    ''' </summary>
    Private Sub UltraGrid_Main_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_Main.InitializeLayout
        Try
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(UltraGrid_Main)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_broj_full", str_GridHeader_BROJ, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_vrijeme", str_GridHeader_VRIJEME, "dd.MM.yyyy HH:mm", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 1)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "np_name", str_GridHeader_PLACANJE, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 2)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "dj_name", str_GridHeader_DJELATNIK, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 3)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "tv_ime", str_GridHeader_TVRTKA, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 4)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "na_ime", str_GridHeader_OSOBA, "", 100, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 5)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_iznos", str_GridHeader_IZNOS, "N2", 90, Infragistics.Win.HAlign.Right, Infragistics.Win.HAlign.Right, 6)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_napomena", str_GridHeader_NAPOMENA, "", 120, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 7)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_storno_sign", str_GridHeader_STORNO_SIGN, "", 50, Infragistics.Win.HAlign.Center, Infragistics.Win.HAlign.Center, 8)
            mod_ultra_grid_SetAppereanceOfColumn(UltraGrid_Main, "rz_fis_racun_source_broj_full", str_GridHeader_RACUN_POVEZNICA, "", 110, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 9)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47020003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The activated row is also marked selected, which keeps the highlight on the active row. An
    ''' exception, such as from a missing active row, is ignored silently.
    ''' </summary>
    Private Sub UltraGrid_Main_AfterRowActivate(sender As Object, e As EventArgs) Handles UltraGrid_Main.AfterRowActivate
        Try
            UltraGrid_Main.ActiveRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The four navigation buttons are re-laid out whenever the panel is resized. The last argument
    ''' differs from the one passed for the bottom panel.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize
        mod_manag_racun_RESIZE_BUTTONS(Panel_Buttons_UpDown, {UltraButton_page_up, UltraButton_up, UltraButton_down, UltraButton_page_down}, True)
    End Sub

    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize
        mod_manag_racun_RESIZE_BUTTONS(Panel_Bottom_Buttons, {UltraButton_Pretraga, UltraButton_Detalji, UltraButton_Tvrtka, UltraButton_Osoba, UltraButton_Napomena, UltraButton_Dospijece, UltraButton_Akcija, UltraButton_Cancel}, False)
    End Sub

    ''' <summary>
    ''' The helper decides the direction from the clicked button's Name, so renaming one of these
    ''' controls changes how it navigates.
    ''' </summary>
    Private Sub UltraButton_NAVIGATION_Click(sender As Object, e As EventArgs) Handles UltraButton_page_up.Click, UltraButton_up.Click, UltraButton_down.Click, UltraButton_page_down.Click
        Try
            mod_ultra_grid_NavigateBtnPresseed(UltraGrid_Main, CType(sender, Infragistics.Win.Misc.UltraButton).Name)
        Catch ex As Exception
            mod_log_ErrorFileWrite("47020004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatch compares control Names as strings. A button renamed in the designer still raises
    ''' this handler, but no Case matches it and nothing happens. The cases mirror the keyboard
    ''' shortcuts in KeyDown.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Pretraga.Click, UltraButton_Detalji.Click, UltraButton_Tvrtka.Click,
                                                                                UltraButton_Osoba.Click, UltraButton_Napomena.Click, UltraButton_Dospijece.Click,
                                                                                UltraButton_Akcija.Click, UltraButton_Cancel.Click
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "UltraButton_Pretraga" : mod_manag_racun_PRETRAGA(UltraGrid_Main)
            Case "UltraButton_Detalji" : mod_manag_racun_DETALJI(UltraGrid_Main)
            Case "UltraButton_Tvrtka" : StartOption_TVRTKA()
            Case "UltraButton_Osoba" : StartOption_OSOBA()
            Case "UltraButton_Napomena" : StartOption_NAPOMENA()
            Case "UltraButton_Dospijece" : StartOption_NADNEVCI()
            Case "UltraButton_Akcija" : StartOption_AKCIJA()
            Case "UltraButton_Cancel" : Me.DialogResult = DialogResult.Cancel
        End Select
    End Sub

#End Region

#Region "AKCIJE"

    ''' <summary>
    ''' This is the single entry point for both F9 and the action button. It is Public, so a caller
    ''' can also trigger the configured action directly.
    ''' </summary>
    Public Sub StartOption_AKCIJA()
        Select Case Enum_UredivanjeRacunaIndex
            Case Enum_UREDIVANJE_RACUNA_INDEX.STORNIRANJE
                StartOption_STORNIRANJE()
            Case Enum_UREDIVANJE_RACUNA_INDEX.IZMJENA_PLACANJA
                StartOption_IZMJENA_PLACANJA()
            Case Enum_UREDIVANJE_RACUNA_INDEX.UCITAVANJE_STORNO_RACUNA
                StartOption_UCITAVANJE()
        End Select
    End Sub

    ''' <summary>
    ''' An empty message from mod_manag_racun_Get_STORNO_PREPREKA means nothing blocks a storno. Any
    ''' other text is shown as an error, and the action is abandoned. All three main actions,
    ''' including loading into the cash register, go through this check.
    ''' </summary>
    Private Function Racun_Provjera_STORNO(ByVal inRacun As cls_main_RACUN) As Boolean
        Dim tmp_Poruka As String = mod_manag_racun_Get_STORNO_PREPREKA(inRacun)
        If tmp_Poruka = "" Then Return True
        Dim frm_MSG As New frm_Pub_MESSAGEBOX(tmp_Poruka, Enum_MessageBox.MSG_ERROR)
        frm_MSG.ShowDialog()
        Return False
    End Function

    ''' <summary>
    ''' The answer counts as yes only when the message box returns OK. Refresh and DoEvents repaint
    ''' this form after the dialog closes, before the save and fiscalization work that usually
    ''' follows.
    ''' </summary>
    Private Function Pitanje(ByVal inPitanje As String) As Boolean
        Dim frm_MSG As New frm_Pub_MESSAGEBOX(inPitanje, Enum_MessageBox.MSG_QUESTION)
        frm_MSG.ShowDialog()
        Me.Refresh() : Application.DoEvents()
        Return frm_MSG.DialogResult = DialogResult.OK
    End Function

    ''' <summary>
    ''' Djelatnik novih racuna: na blagajni prijavljeni djelatnik, u kontrolnom centru (Nothing) djelatnik
    ''' izvornog racuna.
    ''' </summary>
    Private Function Get_DJELATNIK() As cls_osn_DJELATNIK_Item
        ' The Nothing returned for non-cashiers is passed straight to
        ' mod_manag_racun_Get_RACUN_STORNO and mod_manag_racun_Set_RACUN_ZAMJENSKI.
        If Enum_UserIndex = Enum_USER_WORK_INDEX.DJELATNIK Then Return DjelatnikObj
        Return Nothing
    End Function

    ''' <summary>
    ''' Izdaje storno racun izvornog racuna (iznosi i kolicine s promijenjenim predznakom, oznaka "S",
    ''' poveznica na izvorni racun), snima ga, fiskalizira i ispisuje, a izvornom racunu upisuje poveznicu
    ''' na storno racun. Vraca snimljeni storno racun.
    ''' </summary>
    Private Function Izdaj_STORNO(ByVal inRacun As cls_main_RACUN) As cls_main_RACUN
        ' The storno is built from the source bill, and StornoObj is then replaced by the object
        ' returned from saving. That returned instance supplies the Racun_ID and Racun_Full_Nr
        ' used below.
        Dim StornoObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_STORNO(inRacun, Get_DJELATNIK())
        StornoObj = mod_Zakljucak_SNIMI_FISKALIZIRAJ_ISPISI(StornoObj)

        ' The link can only be written after the storno has been saved and has an ID. If saving
        ' throws, no link is written, and the exception goes to the caller's catch block.
        inRacun.Fisk_racun_source_id = StornoObj.Racun_ID
        var_DatabaseObject.DBase_Management_Update_RACUN_ARCHIVE_POVEZNICA(inRacun)

        ' The activity text has the form "<source nr> -> <storno nr>    <IZNOS label> <storno
        ' total>". The total uses the same "####,##0.00" format as the list total.
        mod_activity_INSERT_ACTIVITY(str_UC_Admin_tool_man_RACUN_STORNIRANJE, inRacun.Racun_Full_Nr & " -> " & StornoObj.Racun_Full_Nr & "    " &
                                     str_PT_IZNOS & " " & StornoObj.Total_Ukupno.ToString("####,##0.00"))
        Return StornoObj
    End Function

    Public Sub StartOption_STORNIRANJE()
        Try
            ' With no active row this returns Nothing, and the action ends without a message.
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub
            If Racun_Provjera_STORNO(RacunObj) = False Then Exit Sub
            ' The question shows the bill's total formatted. For example, 1234.5 is shown as
            ' "(1,234.50)".
            If Pitanje("Stornirati račun " & RacunObj.Racun_Full_Nr & " (" & RacunObj.Total_Ukupno.ToString("####,##0.00") & ")?") = False Then Exit Sub

            Dim StornoObj As cls_main_RACUN = Izdaj_STORNO(RacunObj)
            ' The list is reloaded and the new storno bill is selected. Because of the time sort,
            ' it is normally at the top.
            Reload_LISTA(StornoObj.Racun_ID)
        Catch ex As Exception
            ' The database error text is shown to the user first and then written to the log
            ' together with the full exception.
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47020010" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nacin placanja izdanog racuna mijenja se storniranjem racuna i izdavanjem novog racuna s istim
    ''' stavkama i odabranim nacinom placanja (cijeli iznos); novi racun nosi poveznicu na izvorni.
    ''' </summary>
    Public Sub StartOption_IZMJENA_PLACANJA()
        ' Steps run in order: check for storno obstacles, pick the payment method, pick a customer
        ' if needed, confirm, then issue the storno and the replacement bill. Cancelling at any
        ' point before the confirmation leaves the database untouched.
        Try
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub
            If Racun_Provjera_STORNO(RacunObj) = False Then Exit Sub

            Dim PlacanjaFrm As New frm_Djelatnik_OPCIJE_NACINI_PLACANJA
            ' The payment-method table is cached in a shared variable and is loaded from the
            ' database only the first time it is missing.
            If var_DTable_NACINI_PLACANJA Is Nothing Then var_DTable_NACINI_PLACANJA = var_DatabaseObject.DBase_Get_NACINI_PLACANJA(1)
            PlacanjaFrm.SetDataAndDisplay(var_DTable_NACINI_PLACANJA)
            PlacanjaFrm.ShowDialog()
            Me.Refresh() : Application.DoEvents()
            ' The form is left whenever the dialog was not confirmed or no payment row was chosen.
            ' VB's Or evaluates both sides, which is harmless here because both are plain property
            ' reads.
            If PlacanjaFrm.DialogResult <> DialogResult.OK Or PlacanjaFrm.PaymentTypeRow Is Nothing Then Exit Sub

            ' The change is made on a copy. RacunObj stays unchanged, so it can be storned and can
            ' still supply the old payment name for the question and the log.
            Dim NoviObj As cls_main_RACUN = RacunObj.Get_Racun_Copy()
            NoviObj.Racun_Placanje_ID = mod_convert_data_DB_To_APP_Get_INTEGER(PlacanjaFrm.PaymentTypeRow.Cells("np_id_pk").Value)
            NoviObj.Racun_Placanje_Name = mod_convert_data_DB_To_APP_Get_TEXT(PlacanjaFrm.PaymentTypeRow.Cells("np_name").Value)
            NoviObj.Racun_Placanje_MainCategory_ID = mod_convert_data_DB_To_APP_Get_INTEGER(PlacanjaFrm.PaymentTypeRow.Cells("np_category_fk").Value)
            ' When the chosen method requires an R1 company or person, the buyer must be picked,
            ' or the action stops. Choosing the same payment method is refused only when neither
            ' R1 flag is set. With an R1 flag, the same method can be reissued with the newly
            ' picked buyer.
            If PlacanjaFrm.Var_R1_TVRTKA_included Then
                If Odabir_TVRTKA(NoviObj) = False Then Exit Sub
            ElseIf PlacanjaFrm.Var_R1_OSOBA_included Then
                If Odabir_OSOBA(NoviObj) = False Then Exit Sub
            ElseIf NoviObj.Racun_Placanje_ID = RacunObj.Racun_Placanje_ID Then
                Dim frm_MSG As New frm_Pub_MESSAGEBOX("Akcija nije dozvoljena! Račun je već plaćen odabranim načinom plaćanja.", Enum_MessageBox.MSG_ERROR)
                frm_MSG.ShowDialog()
                Exit Sub
            End If

            If Pitanje("Izmjena načina plaćanja računa " & RacunObj.Racun_Full_Nr & ": " & RacunObj.Racun_Placanje_Name & " -> " & NoviObj.Racun_Placanje_Name &
                       "." & vbNewLine & "Račun će biti storniran i bit će izdan novi račun. Nastaviti?") = False Then Exit Sub

            ' The source bill is storned before the replacement is issued. If any later step
            ' throws, the storno has already been saved and linked when the catch block reports
            ' the error.
            Izdaj_STORNO(RacunObj)

            ' The replacement copy is prepared against the source bill and the employee from
            ' Get_DJELATNIK. It is then saved, fiscalized and printed, and NoviObj takes the
            ' returned instance, which carries the new number and ID.
            mod_manag_racun_Set_RACUN_ZAMJENSKI(NoviObj, RacunObj, Get_DJELATNIK())
            NoviObj = mod_Zakljucak_SNIMI_FISKALIZIRAJ_ISPISI(NoviObj)

            mod_activity_INSERT_ACTIVITY(str_UC_Admin_tool_man_RACUN_IZMJENA_PLACANJA, RacunObj.Racun_Full_Nr & " (" & RacunObj.Racun_Placanje_Name & ") -> " &
                                         NoviObj.Racun_Full_Nr & " (" & NoviObj.Racun_Placanje_Name & ")")
            ' The list is reloaded with the replacement bill selected, not the storno.
            Reload_LISTA(NoviObj.Racun_ID)
        Catch ex As Exception
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47020011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blagajna: odabrani racun se vraca pozivatelju (Sel_BillObj, Retry), koji njegove stavke s
    ''' promijenjenim predznakom dodaje u otvoreni racun.
    ''' </summary>
    Public Sub StartOption_UCITAVANJE()
        Try
            ' Loading is refused for any bill that the storno check blocks, in the same way as a
            ' direct storno.
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub
            If Racun_Provjera_STORNO(RacunObj) = False Then Exit Sub
            Sel_BillObj = RacunObj
            ' Setting DialogResult to Retry closes a modal form. This lets the caller tell a
            ' loaded bill apart from Escape or Cancel.
            Me.DialogResult = DialogResult.Retry
        Catch ex As Exception
            ' Failures here are only logged, and no message is shown to the user.
            mod_log_ErrorFileWrite("47020012" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

#Region "ZAGLAVLJE RACUNA"

    ''' <summary>
    ''' This is the check StartOption_TVRTKA, _OSOBA, _NAPOMENA and _NADNEVCI make before anything
    ''' else. Only ADMINISTRATOR passes it.
    ''' </summary>
    Private Function Zaglavlje_DOZVOLJENO() As Boolean
        Return Enum_UserIndex = Enum_USER_WORK_INDEX.ADMINISTRATOR
    End Function

    ''' <summary>
    ''' R1 racun: tvrtka kupca iz liste tvrtki. False kad je odabir odustao.
    ''' </summary>
    Private Function Odabir_TVRTKA(ByVal inRacun As cls_main_RACUN) As Boolean
        ' The bill passed in is changed in place, and only after OK. A cancelled pick leaves every
        ' company field as it was. The header update works on the active bill itself, while the
        ' payment change works on the copy.
        Dim TvrtkeList As cls_osn_TVRTKA_List = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)
        Dim SelFrm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
        SelFrm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.TVRTKE
        SelFrm.SetData(TvrtkeList.Lista_DView)
        SelFrm.ShowDialog()
        ' The repaint runs before the result is read, the same as after the other dialogs in this
        ' form.
        Me.Refresh() : Application.DoEvents()
        If SelFrm.DialogResult <> DialogResult.OK Then Return False

        ' All company fields, from ID to contact person, are overwritten from the chosen row's
        ' cells. They are converted with the DB-to-app helpers, so their values are whatever those
        ' helpers return for the raw cells.
        With SelFrm.sel_Row
            inRacun.Racun_Tvrtka_ID = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("tv_id_pk").Value)
            inRacun.Racun_Tvrtka_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_ime").Value)
            inRacun.Racun_Tvrtka_Address_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_adresa").Value)
            inRacun.Racun_Tvrtka_Address_Number = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_adresa_broj").Value)
            inRacun.Racun_Tvrtka_Mjesto_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_mjesto").Value)
            inRacun.Racun_Tvrtka_Mjesto_PostanskiBroj = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_mjesto_postanski_broj").Value)
            inRacun.Racun_Tvrtka_Drzava = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_state").Value)
            inRacun.Racun_Tvrtka_MB = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_maticni_broj").Value)
            inRacun.Racun_Tvrtka_OIB = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_oib").Value)
            inRacun.Racun_Tvrtka_Sifra = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_sifra").Value)
            inRacun.Racun_Tvrtka_Porezni_Broj = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_porezni_broj").Value)
            inRacun.Racun_Tvrtka_Email = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_email").Value)
            inRacun.Racun_Tvrtka_Kontakt_Osoba = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("tv_kontakt_osoba").Value)
        End With
        Return True
    End Function

    ''' <summary>
    ''' R1 racun na osobu (narucitelja). False kad je odabir odustao.
    ''' </summary>
    Private Function Odabir_OSOBA(ByVal inRacun As cls_main_RACUN) As Boolean
        ' The flow is the same as Odabir_TVRTKA, applied to the customer list. Only the orderer
        ' fields are overwritten, and only after OK.
        Dim OsobeList As cls_osn_OSOBA_List = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)
        Dim SelFrm As New frm_Pub_LIST_SELECT_MEDIUM_WITH_EDIT
        SelFrm.enum_FormSelectMediumEditData = Enum_SelectListMediumEdit.NARUCITELJI
        SelFrm.SetData(OsobeList.Lista_DView)
        SelFrm.ShowDialog()
        Me.Refresh() : Application.DoEvents()
        If SelFrm.DialogResult <> DialogResult.OK Then Return False

        With SelFrm.sel_Row
            inRacun.Racun_Narucitelj_ID = mod_convert_data_DB_To_APP_Get_INTEGER(.Cells("na_id_pk").Value)
            inRacun.Racun_Narucitelj_Name = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_ime").Value)
            inRacun.Racun_Narucitelj_Adresa = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_kucna_adresa").Value)
            inRacun.Racun_Narucitelj_Mjesto = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_mjesto").Value)
            inRacun.Racun_Narucitelj_OIB = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_oib").Value)
            inRacun.Racun_Narucitelj_Napomena = mod_convert_data_DB_To_APP_Get_TEXT(.Cells("na_biljeska").Value)
        End With
        Return True
    End Function

    ''' <summary>
    ''' The active bill is changed in memory by Odabir_TVRTKA, written with the company update,
    ''' logged, and then reloaded so the grid shows the stored values.
    ''' </summary>
    Public Sub StartOption_TVRTKA()
        Try
            If Zaglavlje_DOZVOLJENO() = False Then Exit Sub
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub
            If Odabir_TVRTKA(RacunObj) = False Then Exit Sub

            var_DatabaseObject.DBase_Management_Update_RACUN_TVRTKA(RacunObj)
            mod_activity_INSERT_ACTIVITY("Izmjena tvrtke na računu", RacunObj.Racun_Full_Nr & "    " & RacunObj.Racun_Tvrtka_Name)
            Reload_LISTA(RacunObj.Racun_ID)
        Catch ex As Exception
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47020020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The flow is the same as StartOption_TVRTKA, with the orderer fields and the person update.
    ''' </summary>
    Public Sub StartOption_OSOBA()
        Try
            If Zaglavlje_DOZVOLJENO() = False Then Exit Sub
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub
            If Odabir_OSOBA(RacunObj) = False Then Exit Sub

            var_DatabaseObject.DBase_Management_Update_RACUN_OSOBA(RacunObj)
            mod_activity_INSERT_ACTIVITY("Izmjena osobe na računu", RacunObj.Racun_Full_Nr & "    " & RacunObj.Racun_Narucitelj_Name)
            Reload_LISTA(RacunObj.Racun_ID)
        Catch ex As Exception
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47020021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub StartOption_NAPOMENA()
        Try
            If Zaglavlje_DOZVOLJENO() = False Then Exit Sub
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub

            ' The input starts from the current note and is limited to 200 characters. The cancel
            ' sentinel is compared before trimming. Any other result, including an empty one, is
            ' trimmed and saved, so the note can be cleared.
            Dim tmp_Napomena As String = mod_Input_INSERT_TEXT(RacunObj.Napomena, 200, "Unesite napomenu računa " & RacunObj.Racun_Full_Nr & ".")
            If tmp_Napomena = str_SYS_KEYBOARD_CANCELED Then Exit Sub
            RacunObj.Napomena = tmp_Napomena.Trim

            var_DatabaseObject.DBase_Management_Update_RACUN_NAPOMENA(RacunObj)
            mod_activity_INSERT_ACTIVITY("Izmjena napomene računa", RacunObj.Racun_Full_Nr & "    " & RacunObj.Napomena)
            Reload_LISTA(RacunObj.Racun_ID)
        Catch ex As Exception
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47020022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nadnevak dospijeca (i isporuke) racuna; prazan nadnevak pocinje od radnog dana racuna.
    ''' </summary>
    Public Sub StartOption_NADNEVCI()
        Try
            If Zaglavlje_DOZVOLJENO() = False Then Exit Sub
            Dim RacunObj As cls_main_RACUN = mod_manag_racun_Get_RACUN_AKTIVNI(UltraGrid_Main)
            If RacunObj Is Nothing Then Exit Sub

            ' A Date whose year is 1 is VB's default (uninitialised) value. In that case the
            ' dialog opens on the bill's Nadnevak_Dan instead of the year-1 date.
            Dim tmp_Isporuka As Date = If(RacunObj.Nadnevak_Isporuka.Year = 1, RacunObj.Nadnevak_Dan, RacunObj.Nadnevak_Isporuka)
            Dim tmp_Dospijece As Date = If(RacunObj.Nadnevak_Dospijece.Year = 1, RacunObj.Nadnevak_Dan, RacunObj.Nadnevak_Dospijece)
            Dim DatumFrm As New Frm_DATUM_DOSPIJECA_ISPORUKE
            DatumFrm.SetData(tmp_Isporuka, tmp_Dospijece)
            DatumFrm.ShowDialog()
            Me.Refresh() : Application.DoEvents()
            ' When the dialog is cancelled, neither date on the bill object is changed.
            If DatumFrm.DialogResult <> DialogResult.OK Then Exit Sub

            RacunObj.Nadnevak_Isporuka = DatumFrm.Current_NADNEVAK_ISPORUKE
            RacunObj.Nadnevak_Dospijece = DatumFrm.Current_NADNEVAK_DOSPIJECA
            ' The two dates are written by two separate calls: the due date through the management
            ' update, and the delivery date by bill ID. If the second call throws, the first has
            ' already completed.
            var_DatabaseObject.DBase_Management_Update_RACUN_DATUM_DOSPIJECA(RacunObj)
            var_DatabaseObject.DBase_Djelatnik_Update_RACUN_DATUM_ISPORUKE(RacunObj.Racun_ID, RacunObj.Nadnevak_Isporuka)
            ' Both dates are logged in dd.MM.yyyy format, delivery date first, separated by " / ".
            mod_activity_INSERT_ACTIVITY("Izmjena nadnevaka računa", RacunObj.Racun_Full_Nr & "    " & RacunObj.Nadnevak_Isporuka.ToString("dd.MM.yyyy") &
                                         " / " & RacunObj.Nadnevak_Dospijece.ToString("dd.MM.yyyy"))
            ' The list is reloaded and the edited bill is selected again.
            Reload_LISTA(RacunObj.Racun_ID)
        Catch ex As Exception
            Dim frm_MSG_DB As New frm_Pub_MESSAGEBOX(mod_public_Get_DBase_ErrorMessage(ex.ToString), Enum_MessageBox.MSG_ERROR)
            frm_MSG_DB.ShowDialog()
            mod_log_ErrorFileWrite("47020023" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region

End Class
