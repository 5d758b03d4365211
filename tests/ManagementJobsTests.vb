' The management jobs as a user runs them (offers in the back office and at the cashier, receipts and tips delivered
' to the tax authority later, receipt corrections):
' the program started behind the licence check (TestSupport), frm_MAIN shown, receipts
' rung up at the (touch) cashier by the bar code scanner and closed there, the back office's tools clicked on
' UserControl_ADMINISTRATOR's toolbar, every window answered as the user answers it. The tax authority is
' stubs/Fiskalizacija. JobsUi is shared with ExternalJobsTests.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Infragistics.Win.UltraWinGrid

''' <summary>The user's hands: windows answered by type, buttons clicked, tools of the back office clicked.</summary>
Friend Module JobsUi

    Public Const Oib As String = "12345678903"

    Public Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    Public Function Grid(f As Control, Optional name As String = "UltraGrid_Main") As UltraGrid
        Return Ctl(Of UltraGrid)(f, name)
    End Function

    ''' <summary>A click on a named button (its Click handlers, as a mouse click runs them).</summary>
    Public Sub Click(f As Control, name As String)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(Of Control)(f, name), {EventArgs.Empty})
    End Sub

    Public Sub Press(f As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    Public Function W(type As String, act As Action(Of Form)) As KeyValuePair(Of String, Action(Of Form))
        Return New KeyValuePair(Of String, Action(Of Form))(type, act)
    End Function

    ''' <summary>
    ''' Runs start, then pumps messages until every window of the script was answered and no modal window is open.
    ''' Each modal window is handed to the first unused entry for its type; message boxes without an entry are
    ''' confirmed. Returns every window seen with its message.
    ''' </summary>
    Public Function Drive(start As Action, ParamArray steps As KeyValuePair(Of String, Action(Of Form))()) As List(Of String)
        If Not TypeOf SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        End If
        Dim todo = steps.ToList()
        Dim seen As New HashSet(Of Form)
        Dim log As New List(Of String)
        Dim errors As New List(Of String)
        Dim t = OnDialogs(Sub(f)
                              If seen.Contains(f) OrElse Not f.Visible Then Return
                              seen.Add(f)
                              ' a window shown again (a kept list) is a new showing
                              Dim gone As EventHandler = Nothing
                              gone = Sub()
                                         If f.Visible Then Return
                                         seen.Remove(f)
                                         RemoveHandler f.VisibleChanged, gone
                                     End Sub
                              AddHandler f.VisibleChanged, gone
                              Dim l = f.Controls.Find(If(TypeOf f Is frm_Pub_MESSAGEBOX_ERROR_FISKALIZACIJA, "lbl_err_description", "lbl_message"), True)
                              log.Add(f.GetType.Name & If(l.Length > 0, ": " & l(0).Text, ""))
                              Dim i = todo.FindIndex(Function(p) p.Key = f.GetType.Name)
                              If i >= 0 Then
                                  Dim a = todo(i).Value
                                  todo.RemoveAt(i)
                                  f.BeginInvoke(Sub()
                                                    Try
                                                        a(f)
                                                    Catch ex As Exception
                                                        errors.Add(f.GetType.Name & ": " & ex.ToString)
                                                        If f.Modal Then f.DialogResult = DialogResult.Abort
                                                    End Try
                                                End Sub)
                              ElseIf f.GetType.Name.StartsWith("frm_Pub_MESSAGEBOX") Then
                                  f.DialogResult = DialogResult.OK
                              End If
                          End Sub)
        Try
            start()
            Dim until = Now.AddSeconds(60)
            Dim quiet = 0
            Do While quiet < 15 AndAlso Now < until
                Application.DoEvents()
                Thread.Sleep(20)
                If todo.Count = 0 AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal) Then quiet += 1 Else quiet = 0
            Loop
        Finally
            t.Dispose()
        End Try
        Assert.True(errors.Count = 0, String.Join(vbLf, errors))
        Assert.True(todo.Count = 0, "windows that did not open: " & String.Join(", ", todo.Select(Function(s) s.Key)) & vbLf & String.Join(vbLf, log))
        Return log
    End Function

    ''' <summary>A tool of the back office clicked: the toolbar manager's ToolClick with the tool of that key.</summary>
    Public Sub ToolClick(key As String)
        Dim mgr = memfrm_frmMain.UC_Admin.UltraToolbarsManager
        GetType(Infragistics.Win.UltraWinToolbars.UltraToolbarsManager).GetMethod("OnToolClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mgr, {mgr.Tools(key)})
    End Sub

    ''' <summary>The row whose column holds the value made the active one, and Enter pressed on the window.</summary>
    Public Function Pick(column As String, value As Object) As Action(Of Form)
        Return Sub(f)
                   mod_ultra_grid_SelectRow(Grid(f), column, value)
                   Press(f, Keys.Enter)
               End Sub
    End Function

    ''' <summary>An article picked in the article list by its code.</summary>
    Public Function Article(code As String) As Action(Of Form)
        Return Sub(f)
                   mod_ultra_grid_SelectRow(Grid(f), "ar_sifra", code)
                   Click(f, "UltraButton_OK")
               End Sub
    End Function

    ''' <summary>A text or number typed on the touch keyboard and confirmed.</summary>
    Public Function Typed(value As String) As Action(Of Form)
        Return Sub(f)
                   Ctl(Of Control)(f, "text_keyboard").Text = value
                   Click(f, "UltraButton_OK")
               End Sub
    End Function

    ''' <summary>The period picker set to yesterday .. tomorrow and confirmed.</summary>
    Public Sub Period(f As Form)
        For Each c In {"UltraCalCombo_Datum_START", "UltraCalCombo_Datum_END"}
            CObj(Ctl(Of Control)(f, c)).Value = If(c.EndsWith("START"), Today.AddDays(-1), Today.AddDays(1))
        Next
        Click(f, "UltraButton_OK")
    End Sub

    ''' <summary>
    ''' What the program wrote to its error log beside the exe (mod_log_ErrorFileWrite) since it was started, less the
    ''' refreshes of the unsigned-receipts counter that frm_MAIN drops and logs while one still runs (1260305).
    ''' </summary>
    Public Function ErrorLog() As String
        Dim p = Path.Combine(app_directory, str_CONFIG_FILE_NAME_Errors.Replace("\", "/"))
        If Not File.Exists(p) Then Return ""
        Dim b = File.ReadAllBytes(p)
        Dim entries = Text.Encoding.UTF8.GetString(b, CInt(LogStart), CInt(b.Length - LogStart)).Split({"****************************************************   "}, StringSplitOptions.RemoveEmptyEntries)
        Return String.Join("", entries.Where(Function(e) e.Trim <> "" AndAlso Not e.Contains(vbCrLf & "1260305" & vbCrLf)))
    End Function

    Public Sub StandIn(name As String, script As String, ParamArray env As String())
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(Root(), "stubs", name, script) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each e In env
            psi.EnvironmentVariables(e.Substring(0, e.IndexOf("="c))) = e.Substring(e.IndexOf("="c) + 1)
        Next
        Using p = Process.Start(psi)
            Dim err = p.StandardError.ReadToEndAsync()
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, "stubs/" & name & "/" & script & " failed: " & output & err.Result)
        End Using
    End Sub

    Private LogStart As Long

    ''' <summary>
    ''' The program started behind the licence (in the test folder, as TestSupport runs it) with the culture
    ''' mod_STARTUP.main sets; the settings files these jobs change are removed first, so each job begins from the
    ''' program's defaults, the fiscal ones as stubs/Fiskalizacija/point-program sets up a fresh installation. The
    ''' company as its licence carries it; an employee (PIN 11) and two articles entered, then the back office left
    ''' (the program reloads its lists); frm_MAIN shown.
    ''' </summary>
    Public Sub StartProgram()
        Dim bin = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        Directory.CreateDirectory(Path.Combine(bin, "log"))
        Directory.CreateDirectory(Path.Combine(bin, "tasks"))
        ForgetSettings()
        Dim logFile = Path.Combine(bin, str_CONFIG_FILE_NAME_Errors.Replace("\", "/"))
        LogStart = If(File.Exists(logFile), New FileInfo(logFile).Length, 0)
        Dim c As New CultureInfo("hr-HR", True)
        c.NumberFormat.NumberDecimalSeparator = "," : c.NumberFormat.NumberGroupSeparator = "."
        c.DateTimeFormat.ShortDatePattern = "dd.MM.yyyy"
        Thread.CurrentThread.CurrentCulture = c
        StartProgramBehindLicence()
        ' the program's port names (COMn) are resolved in its folder
        Directory.SetCurrentDirectory(app_directory)
        varConfig_LICENCE_MAIN.str_CONFIG_CompanyOIB = Oib
        varConfig_LICENCE_MAIN.str_CONFIG_CompanyName = "Firma d.o.o."
        varConfig_LICENCE_MAIN.str_CONFIG_CompanyIBAN = "HR1210010051863000160"
        varConfig_LICENCE_WORK = mod_lic_Get_LICENCE_Clone(varConfig_LICENCE_MAIN)
        var_DatabaseObject.DBase_Insert_DJELATNIK(New cls_osn_DJELATNIK_Item With {.Naziv = "Ana", .Lozinka = "11", .OIB = Oib, .Oznaka = "A", .Aktivan = True, .Status = "D"})
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "1", .sifra_KPD = "56.30.10", .barcode = "3850001", .naziv = "Kava", .jmj = "kom", .pdv_id = 1, .cijena_mpc_1 = 2, .active = True, .Kategorija_ID = 2})
        var_DatabaseObject.DBase_Insert_ARTIKLI(New cls_osn_ARTIKAL_Item With {.sifra = "2", .sifra_KPD = "56.10.11", .barcode = "3850002", .naziv = "Sendvic", .jmj = "kom", .pdv_id = 2, .cijena_mpc_1 = 5, .active = True, .Kategorija_ID = 1})
        memfrm_frmMain.Show()
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(var_Config_DBASE)
        Application.DoEvents()
    End Sub

    ''' <summary>The settings files these jobs change, removed: the program then uses its defaults.</summary>
    Private Sub ForgetSettings()
        Dim bin = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        For Each name In {str_CONFIG_FILE_NAME_Email_Recipients, str_CONFIG_FILE_NAME_Email_Sender_Prilagodeni, str_CONFIG_FILE_NAME_Email_Sender_Settings,
                          str_CONFIG_FILE_NAME_ExtSust_MojERacun, str_CONFIG_FILE_NAME_ExtSust_ERacun_Posrednik, str_CONFIG_FILE_NAME_ERacun_Postavke,
                          str_CONFIG_FILE_NAME_vaga, str_CONFIG_FILE_NAME_barcode_scanner, str_CONFIG_FILE_NAME_display_kupac, str_CONFIG_FILE_NAME_kartica_djelatnik,
                          str_CONFIG_FILE_NAME_m2pay, str_CONFIG_FILE_NAME_IzvjescaKnjigovodja, str_CONFIG_FILE_NAME_Email_Text, str_CONFIG_FILE_NAME_ExtSust_EPoslovanje,
                          str_CONFIG_FILE_NAME_ExtSust_GoCrypto, str_CONFIG_FILE_NAME_ExtSust_Solvevo, str_CONFIG_FILE_NAME_ExtSust_IERacuni, str_CONFIG_FILE_NAME_ExtSust_QRkod_cjenik}
            File.Delete(Path.Combine(bin, name.Replace("\", "/")))
        Next
    End Sub

    Public Sub CloseProgram()
        If memfrm_frmMain IsNot Nothing Then
            var_ExitOK = True
            memfrm_frmMain.Close()
            memfrm_frmMain.Dispose()
            var_ExitOK = False
        End If
        Directory.SetCurrentDirectory(Path.GetTempPath())
        SynchronizationContext.SetSynchronizationContext(Nothing)
        ForgetSettings()
    End Sub

    Public Sub BackOffice()
        memfrm_frmMain.UC_BPOS_START___KONTROLNI_CENTAR()
    End Sub

    ''' <summary>Ana logs in at the touch cashier and scans the bar codes.</summary>
    Public Function Cashier(ParamArray barcodes As String()) As UserControl_DJELATNIK_TOUCH
        memfrm_frmMain.UC_BPOS_START___M_A_I_N()
        memfrm_frmMain.UC_Login.TextBox_password.Text = "11"
        Drive(Sub() memfrm_frmMain.UC_Login.StartOption_PRIJAVA())
        Dim uc = memfrm_frmMain.UC_Djelatnik_TOUCH
        For Each b In barcodes
            uc.EVENT_HANDLER_BarCodeRecieved(b)
        Next
        Return uc
    End Function

    ''' <summary>The bill closed with the closing option of that button (cash, card, ...), answered by the steps.</summary>
    Public Function Close(uc As UserControl_DJELATNIK_TOUCH, button As String, ParamArray steps As KeyValuePair(Of String, Action(Of Form))()) As cls_main_RACUN
        Dim before = Receipts().Rows.Count
        Drive(Sub() uc.StartSelectedOption_ZAKLJUCAK_RACUNA_OPCIJE(), {W("frm_Djelatnik_OPCIJE_ZAKLJUCAK", Sub(f) Click(f, button))}.Concat(steps).ToArray())
        Dim r = Receipts()
        Assert.Equal(before + 1, r.Rows.Count)
        Return var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Rows.Cast(Of DataRow)().Max(Function(x) CInt(x("rz_id_pk"))))
    End Function

    Public Function Receipts() As DataTable
        Return var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI().ListaRacuna_DTable
    End Function

End Module

Public Class ManagementJobsTests
    Implements IDisposable

    Public Sub New()
        StartProgram()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseProgram()
    End Sub

    Private Shared Function Offers() As cls_man_PONUDA_List
        Dim l As New cls_man_PONUDA_List With {.QueryObj = New cls_preg_Racuni_POSEBNA_Query With {.var_UseTime_Start = New Date(2000, 1, 1), .var_UseTime_End = New Date(2100, 1, 1)}}
        Return var_DatabaseObject.Management_Get_PONUDA_ZAGLAVLJE_LIST(l)
    End Function

    ''' <summary>A new offer entered in the back office's offer list with an article line per code.</summary>
    Private Shared Sub NewOffer(ParamArray codes As String())
        Dim steps As New List(Of KeyValuePair(Of String, Action(Of Form))) From {
            W("frm_Manag_PONUDA_List", Sub(f)
                                           Click(f, "UltraButton_Unos")
                                           Click(f, "UltraButton_Cancel")
                                       End Sub),
            W("frm_Manag_PONUDA_Item", Sub(f)
                                           For Each c In codes
                                               Click(f, "UltraButton_Unos")
                                           Next
                                           Click(f, "UltraButton_SaveAndExit")
                                       End Sub)}
        steps.AddRange(codes.Select(Function(c) W("frm_Djelatnik_LISTA_ARTIKLI", Article(c))))
        BackOffice()
        Drive(Sub() ToolClick("tool_manag_ponude_work"), steps.ToArray())
    End Sub

    <Fact>
    Public Sub An_offer_is_made_printed_listed_counted_and_deleted_in_the_back_office()
        NewOffer("1", "2")
        Dim saved = var_DatabaseObject.Management_Get_PONUDA_BY_ID(CInt(Offers().Ponude_DTable.Rows(0)("pnz_id_pk")))
        Assert.Equal({"Kava", "Sendvic"}, saved.Stavke_Ponuda_DTable.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ar_naziv"))).OrderBy(Function(n) n).ToArray())
        Assert.Equal(7.0, saved.Tot_Ukupno, 2)

        ' printed from the offer (F7 - A4): the report holds the offer's lines and total
        Dim printed As String = ""
        Drive(Sub() ToolClick("tool_manag_ponude_work"),
              W("frm_Manag_PONUDA_List", Sub(f)
                                             mod_ultra_grid_SelectRow(Grid(f), "pnz_id_pk", saved.ID)
                                             Click(f, "UltraButton_Izmjena")
                                             Click(f, "UltraButton_Cancel")
                                         End Sub),
              W("frm_Manag_PONUDA_Item", Sub(f)
                                             Click(f, "UltraButton_Tisak")
                                             Click(f, "UltraButton_Cancel")
                                         End Sub),
              W("frm_Pub_PRINT_SELECT", Sub(f) Click(f, "btn_print_a4")),
              W("frm_Pub_PRINT_A4", Sub(f)
                                        printed = Text.Encoding.UTF8.GetString(CObj(Ctl(Of Control)(f, "ReportViewer_Main")).LocalReport.Render("EXCEL"))
                                        Click(f, "btn_exit")
                                    End Sub))
        Assert.Contains("Kava", printed)
        Assert.Contains("Sendvic", printed)
        Assert.Contains("Ponuda 1", printed)

        ' the offers report (query) and the quantities of articles on offers
        Dim listed As String = "", counted As New List(Of String)
        Drive(Sub() ToolClick("tool_manag_ponude_lista"), W("frm_Manag_PONUDA_Query", AddressOf Period),
              W("frm_Manag_PONUDA_Izvj_List", Sub(f)
                                                  listed = CType(Grid(f).DataSource, DataView).Count & " " & Ctl(Of Control)(f, "lbl_TOTAL").Text
                                                  Click(f, "UltraButton_Cancel")
                                              End Sub))
        Assert.Equal("1 7,00", listed)
        Drive(Sub() ToolClick("tool_manag_ponude_artikli"), W("frm_Manag_PONUDA_Query", AddressOf Period),
              W("frm_Manag_PONUDA_Izvj_Artikli_Kolicine", Sub(f)
                                                              For Each v As DataRowView In CType(Grid(f).DataSource, DataView)
                                                                  counted.Add(CStr(v("ar_naziv")))
                                                              Next
                                                              Click(f, "UltraButton_Cancel")
                                                          End Sub))
        Assert.Equal({"Kava", "Sendvic"}, counted.OrderBy(Function(n) n).ToArray())

        ' deleted from the list, after the question
        Dim asked = Drive(Sub() ToolClick("tool_manag_ponude_work"),
                          W("frm_Manag_PONUDA_List", Sub(f)
                                                         mod_ultra_grid_SelectRow(Grid(f), "pnz_id_pk", saved.ID)
                                                         Click(f, "UltraButton_Brisi")
                                                         Click(f, "UltraButton_Cancel")
                                                     End Sub))
        Assert.Contains(asked, Function(m) m.Contains(frm_Ponuda_List_MsgBox_AskDelete))
        Assert.Equal(0, Offers().Ponude_DTable.Rows.Count)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub An_offer_becomes_a_receipt_at_the_cashier_and_a_bill_is_closed_as_an_offer()
        NewOffer("1", "2")
        Dim uc = Cashier()
        Dim load = Sub() Drive(Sub() memfrm_frmMain.UC_Djelatnik_TOUCH.StartSelectedOption_IZBORNIK(),
                               W("frm_Djelatnik_OPCIJE", Sub(f) Click(f, "btn_Option_PONUDE")),
                               W("frm_Manag_PONUDA_List", Sub(f)
                                                              mod_ultra_grid_SelectRow_First(Grid(f))
                                                              Click(f, "UltraButton_Import_Racun")
                                                          End Sub))
        load()
        Assert.Equal(7.0, uc.v_Current_RACUN.Total_Ukupno, 2)
        Dim r = Close(uc, "btn_Option_ZAKLJUCAK_GOTOVINA")
        Assert.Equal(7.0, r.Total_Ukupno, 2)
        Assert.Equal(2, r.StavkeRacunaDTable.Rows.Count)
        ' the installation's first receipt, on the premises code and device point-program set up, fiscalised
        Assert.Equal("1-P1-1", r.Racun_Full_Nr)
        Assert.Equal(36, r.Fisk_fis_jir.Length)

        ' a new bill from the offer, closed as an offer: a second offer with the same lines, no new receipt
        uc = Cashier()
        load()
        Drive(Sub() uc.StartSelectedOption_ZAKLJUCAK_RACUNA_OPCIJE(),
              W("frm_Djelatnik_OPCIJE_ZAKLJUCAK", Sub(f) Click(f, "btn_Option_ZAKLJUCAK_PONUDA")),
              W("frm_Manag_PONUDA_Item", Sub(f) Click(f, "UltraButton_SaveAndExit")))
        Dim saved = Offers().Ponude_DTable
        Assert.Equal(2, saved.Rows.Count)
        Assert.Equal({7.0, 7.0}, saved.Rows.Cast(Of DataRow)().Select(Function(x) Math.Round(CDbl(x("count_ukupno")), 2)).ToArray())
        Assert.Equal(1, Receipts().Rows.Count)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub Receipts_saved_while_the_tax_authority_is_stopped_are_delivered_later_and_get_their_JIR()
        StandIn("Fiskalizacija", "stop")
        Dim r As cls_main_RACUN
        Try
            r = Close(Cashier("3850001"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        Finally
            StandIn("Fiskalizacija", "start")
        End Try
        Assert.Equal("", r.Fisk_fis_jir)

        Dim unsigned As Integer = -1, later As Integer = -1
        BackOffice()
        Drive(Sub() ToolClick("tool_racuni_fis_nepotpisani"), W("frm_Pub_SELECT_PERIOD", AddressOf Period),
              W("frm_Pregledi_RACUN_List_Fiskalizacija", Sub(f)
                                                             unsigned = Grid(f).Rows.Count
                                                             f.DialogResult = DialogResult.Cancel
                                                         End Sub))
        Assert.Equal(1, unsigned)

        Dim left As Integer = -1
        Dim said = Drive(Sub() ToolClick("tool_manag_fisk_dostava_nepotpisanih_racuna"),
                         W("frm_Manag_RACUN_Dostava_Nepotpisanih", Sub(f)
                                                                       Click(f, "UltraButton_Dostava")
                                                                       left = Grid(f).Rows.Count
                                                                       Click(f, "UltraButton_Cancel")
                                                                   End Sub))
        Assert.Contains("frm_Pub_MESSAGEBOX: Nepotpisani računi su dostavljeni.", said)
        Assert.Equal(0, left)
        Dim x = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID)
        Assert.Equal(36, x.Fisk_fis_jir.Length)
        Assert.True(x.Fisk_naknadna_dostava)

        Drive(Sub() ToolClick("tool_racuni_fis_naknadno_dostavljeni"), W("frm_Pub_SELECT_PERIOD", AddressOf Period),
              W("frm_Pregledi_RACUN_List_Fiskalizacija", Sub(f)
                                                             later = Grid(f).Rows.Count
                                                             f.DialogResult = DialogResult.Cancel
                                                         End Sub))
        Assert.Equal(1, later)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub A_paragon_number_is_stored_and_a_signed_receipt_is_delivered_again()
        Dim r = Close(Cashier("3850002"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        BackOffice()
        Drive(Sub() ToolClick("tool_manag_fisk_unos_paragon_brojeva"), W("frm_Pub_SELECT_PERIOD", AddressOf Period),
              W("frm_Manag_RACUN_Paragon_Broj", Sub(f)
                                                    mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                    Click(f, "UltraButton_Paragon")
                                                    Click(f, "UltraButton_Cancel")
                                                End Sub),
              W("frm_Input_TEXT_Touch", Typed("17/3")))
        Assert.Equal("17/3", var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk_fis_paragon_broj)
        Dim paragon = -1
        Drive(Sub() ToolClick("tool_racuni_fis_paragon"), W("frm_Pub_SELECT_PERIOD", AddressOf Period),
              W("frm_Pregledi_RACUN_List_Fiskalizacija", Sub(f)
                                                             paragon = Grid(f).Rows.Count
                                                             f.DialogResult = DialogResult.Cancel
                                                         End Sub))
        Assert.Equal(1, paragon)

        Dim said = Drive(Sub() ToolClick("tool_manag_fisk_dostava_odabranog_racuna"), W("frm_Pub_SELECT_PERIOD", AddressOf Period),
                         W("frm_Manag_RACUN_Dostava_Odabranih", Sub(f)
                                                                    mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                                    Click(f, "UltraButton_Dostava")
                                                                    Click(f, "UltraButton_Cancel")
                                                                End Sub))
        Dim again = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk_fis_jir
        Assert.Contains(said, Function(m) m.Contains("je dostavljen. JIR: " & again))
        Assert.Equal(36, again.Length)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub A_tip_given_while_the_tax_authority_is_stopped_is_delivered_later()
        Dim r = Close(Cashier("3850001"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        BackOffice()
        StandIn("Fiskalizacija", "stop")
        Try
            Drive(Sub() ToolClick("tool_manag_napojnice_izdavanje"),
                  W("frm_Djelatnik_NAPOJNICA_LISTA_RACUNI", Sub(f)
                                                               mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                                               Click(f, "UltraButton_OK")
                                                               Click(f, "UltraButton_Cancel")
                                                           End Sub),
                  W("frm_Input_NUMBER_Touch", Typed("1,50")),
                  W("frm_Djelatnik_OPCIJE_NACINI_PLACANJA", Sub(f)
                                                                mod_ultra_grid_SelectRow(Grid(f, "UltraGrid_PaymentType"), "np_id_pk", 1)
                                                                Click(f, "UltraButton_Odaberi")
                                                            End Sub))
        Finally
            StandIn("Fiskalizacija", "start")
        End Try
        Assert.False(var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID).Fisk_Nap_Fiskalizirano)

        Drive(Sub() ToolClick("tool_manag_fisk_nap_dostava_nepotpisanih"),
              W("frm_Manag_NAPOJNICA_Dostava_Nepotpisanih", Sub(f)
                                                                Click(f, "UltraButton_Dostava")
                                                                Click(f, "UltraButton_Cancel")
                                                            End Sub))
        Dim x = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(r.Racun_ID)
        Assert.Equal(1.5, x.Fisk_Nap_Iznos, 2)
        Assert.True(x.Fisk_Nap_Fiskalizirano)
        Assert.True(x.Fisk_Nap_NaknadnaDostava)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub A_receipt_is_reversed_in_the_back_office_and_the_reversal_is_listed_and_fiscalised()
        Dim r = Close(Cashier("3850001", "3850001", "3850002"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        Assert.Equal(9.0, r.Total_Ukupno, 2)
        Dim shown As New List(Of String)
        BackOffice()
        Drive(Sub() ToolClick("tool_manag_rac_uredivanje_storniranje"),
              W("frm_Manag_RACUN_List", Sub(f)
                                            mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                            Click(f, "UltraButton_Akcija")
                                            For Each v As DataRowView In CType(Grid(f).DataSource, DataView)
                                                shown.Add(v("rz_broj_full").ToString & "|" & v("rz_fis_storno_sign").ToString & "|" & CDbl(v("rz_iznos")).ToString("0.00", CultureInfo.InvariantCulture))
                                            Next
                                            Click(f, "UltraButton_Cancel")
                                        End Sub))
        Assert.Equal({"1-P1-1||9.00", "2-P1-1|S|-9.00"}, shown.OrderBy(Function(s) s).ToArray())
        Dim s2 = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(Receipts().Rows.Cast(Of DataRow)().Max(Function(x) CInt(x("rz_id_pk"))))
        Assert.Equal(36, s2.Fisk_fis_jir.Length)
        Assert.Equal(r.Racun_Full_Nr, s2.Fisk_racun_source_full_nr)
        Assert.Equal(0.0, var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_SVI().TOT_Total, 2)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub The_payment_method_of_a_receipt_is_changed_in_the_back_office_and_the_daily_report_follows()
        Dim r = Close(Cashier("3850001", "3850001", "3850002"), "btn_Option_ZAKLJUCAK_GOTOVINA")
        BackOffice()
        Drive(Sub() ToolClick("tool_manag_rac_uredivanje_izmjena_placanja"),
              W("frm_Manag_RACUN_List", Sub(f)
                                            mod_ultra_grid_SelectRow(Grid(f), "rz_id_pk", r.Racun_ID)
                                            Click(f, "UltraButton_Akcija")
                                            Click(f, "UltraButton_Cancel")
                                        End Sub),
              W("frm_Djelatnik_OPCIJE_NACINI_PLACANJA", Sub(f)
                                                            mod_ultra_grid_SelectRow(Grid(f, "UltraGrid_PaymentType"), "np_id_pk", 2)
                                                            Click(f, "UltraButton_Odaberi")
                                                        End Sub))
        Dim novi = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(Receipts().Rows.Cast(Of DataRow)().Max(Function(x) CInt(x("rz_id_pk"))))
        Assert.Equal("Kartica", novi.Racun_Placanje_Name)
        Assert.Equal("K", novi.Fisk_fis_np)
        Assert.Equal(9.0, novi.Total_Ukupno, 2)
        Assert.Equal(36, novi.Fisk_fis_jir.Length)
        Assert.Equal(3, Receipts().Rows.Count)

        ' the day's report by payment methods: the whole amount on the card, no cash left in the till
        Dim report As String = ""
        Drive(Sub() ToolClick("tool_izv_fin_dnev_Po_Vrstama_Placanja"),
              W("frm_Pub_SELECT_DAY", Sub(f)
                                          CObj(Ctl(Of Control)(f, "UltraCalCombo_Datum_DAN")).Value = r.Nadnevak_Dan
                                          Click(f, "UltraButton_OK")
                                      End Sub),
              W("frm_Izvj_Fin_DETALJNO", Sub(f)
                                             report = Ctl(Of Control)(f, "lbl_ukupno").Text & " " & Ctl(Of Control)(f, "lbl_stanje_gotovine").Text
                                             f.DialogResult = DialogResult.Cancel
                                         End Sub))
        Assert.Equal("9,00 0,00", report)
        Assert.Equal("", ErrorLog())
    End Sub

End Class
