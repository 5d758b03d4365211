' The customer variants: the switches in custom\cust.txt, CALVATEC's receipt items by article group, the bakery
' module (SOLSATO) opened with the program's settings and its timed system discount.
Imports System.IO
Imports System.Runtime.Serialization

''' <summary>
''' Checks the customer variants against the program's shared global settings: each test sets the
''' globals it needs, calls one entry point, then asserts on the globals, a filled form or a saved
''' file. Tests that touch files point app_directory at a new temporary folder and restore it in
''' Finally, with the switches they turned on reset to off and the folder deleted, so later tests
''' start from the same state. The bakery tests read the module's public settings after it opens,
''' with every window it shows closed through OnDialogs.
''' </summary>
Public Class VariantsTests

    ''' <summary>
    ''' Resets the globals these tests read: the form skin, a working licence of the PC type, a main
    ''' licence whose user type is the cashier, and the default main settings. The bakery module
    ''' test depends on the cashier type to receive the program ID rather than the object code.
    ''' </summary>
    Private Shared Sub PcLayout()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
        varConfig_LICENCE_MAIN = New cls_settings_licence With {.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.BLAGAJNA}
        varConfig_RAD_OSNOVNO = Init_Config_Default_MAIN()
    End Sub

    <Fact>
    Public Sub Switches_are_read_from_cust_txt_and_a_new_program_starts_with_all_off()
        PcLayout()
        Dim before As String = app_directory
        ' A new folder for each run, so runs never see each other's cust.txt; the "N" format gives
        ' the Guid without dashes.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "VariantsTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "custom"))
        app_directory = dir
        Try
            ' The template is read from the test output folder and is the only file in the new
            ' custom folder, so the first read starts from the template alone.
            Dim template As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "custom", "cust_orig.bps"))
            File.WriteAllText(Path.Combine(dir, "custom", "cust_orig.bps"), template)
            ' With only the template present, reading is expected to create cust.txt identical to
            ' it and leave every switch off.
            mod_custom_INIT_ALL()
            Assert.False(mod_custom_CALVATEC_IS_USED Or mod_custom_SOLSATO_IS_USED Or mod_custom_BELNERIO_ODABIR_NADNEVKA_RACUN)
            Assert.Equal(template, File.ReadAllText(Path.Combine(dir, "custom", "cust.txt")))

            ' Replacing every "IsUsed = False" turns on both module switches at once; the
            ' date-choice switch has its own line.
            File.WriteAllText(Path.Combine(dir, "custom", "cust.txt"), template.Replace("IsUsed = False", "IsUsed = True") _
                .Replace("v_Belnerio_OdabirNadnevkaRacun = False", "v_Belnerio_OdabirNadnevkaRacun = True"))
            mod_custom_INIT_ALL()
            Assert.True(mod_custom_CALVATEC_IS_USED And mod_custom_SOLSATO_IS_USED And mod_custom_BELNERIO_ODABIR_NADNEVKA_RACUN)
            ' The expected connection string is the one written in the template.
            Assert.Equal("server=LOCALHOST\SQLEXPRESS;database=BluePOS_External;uid=sa;pwd=password;", mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING)
        Finally
            app_directory = before
            ' The switches are globals, so they are set back to off even when an assertion fails.
            mod_custom_CALVATEC_IS_USED = False : mod_custom_SOLSATO_IS_USED = False : mod_custom_BELNERIO_ODABIR_NADNEVKA_RACUN = False
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub Calvatec_receipt_items_of_a_group_show_the_period_the_group_and_the_items_by_receipt_number()
        PcLayout()
        Dim t As New DataTable
        t.Columns.Add("rz_broj", GetType(Integer)) : t.Columns.Add("rz_broj_full", GetType(String))
        t.Columns.Add("ar_naziv", GetType(String)) : t.Columns.Add("rs_iznos", GetType(Double))
        t.Rows.Add(12, "12/P1/1", "Kruh", 2.5)
        t.Rows.Add(3, "3/P1/1", "Kifla", 0.8)
        ' The period runs over all of March; the label shows only the dates, so the end time
        ' 23:59:59 does not appear in it.
        Dim stavke As New cls_custom_CALVATEC_RACUNI_STAVKE With {.DateStart = New Date(2024, 3, 1), .DateEnd = New Date(2024, 3, 31, 23, 59, 59),
            .Grupa_Artikala_ID = 4, .Grupa_Artikala_NAME = "Pekarski proizvodi", .Result_DTable = t, .Result_DView = t.DefaultView}
        Using frm As New frm_Custom_CALVATEC_Racuni_Stavke_Grupa_Lista
            frm.SetData(stavke)
            Assert.Equal("01.03.2024 - 31.03.2024", frm.lbl_dateStartEnd.Text)
            Assert.Equal("Pekarski proizvodi", frm.lbl_grupa_name.Text)
            ' Row 0 is Kifla only if the view is ordered by the integer rz_broj (3 before 12); by
            ' the text column "12/P1/1" would come before "3/P1/1".
            Assert.Equal("Kifla", stavke.Result_DView(0)("ar_naziv"))
        End Using
    End Sub

    <Fact>
    Public Sub Bakery_module_opens_borderless_with_the_programs_settings_and_the_object_code_for_accounting()
        PcLayout()
        ' Each global gets a distinct value, so each assertion shows which setting reached which
        ' field of the module.
        mod_custom_SOLSATO_PROGRAM_ID = "7" : mod_custom_SOLSATO_IS_DEMO = True : mod_custom_SOLSATO_PROGRAM_TYPE = 2
        mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING = "server=127.0.0.1;database=Pekara;uid=sa;pwd=x;"
        mod_custom_SIFRA_OBJEKTA = "OBJ9"
        var_Config_DBASE = New cls_settings_dbase("127.0.0.1", "BluePOSM_2024", "sa", "p", 2024)
        Dim shownBorderless As Boolean
        ' GetUninitializedObject creates the control without running its constructor, so no window
        ' is built; only the method under test runs on it.
        Dim admin = CType(FormatterServices.GetUninitializedObject(GetType(UserControl_ADMINISTRATOR)), UserControl_ADMINISTRATOR)
        ' Every form shown during the call is closed, so the call returns; for the module's main
        ' window, whether it had no border is recorded first.
        Using OnDialogs(Sub(f)
                            If TypeOf f Is BluePOSM_Pekara_Solsato.frm_pub_MAIN Then shownBorderless = (f.FormBorderStyle = FormBorderStyle.None)
                            f.Close()
                        End Sub)
            admin.StartOption_SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_SOLSATO()
            Assert.True(shownBorderless)
            Assert.Equal("7", BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_PROGRAM_ID)
            Assert.True(BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_IS_DEMO)
            Assert.Equal(2, BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_BLUE_POS_TYPE)
            Assert.Equal(var_Config_DBASE.v_CONNECTION_STRING, BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_CONN_STRING_BLUE_POS)
            Assert.Equal(mod_custom_SOLSATO_EXTERNAL_DB_CONNECTION_STRING, BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_CONN_STRING_EXTERNAL)

            ' With the accounting user type, the module's program ID becomes the object code
            ' "OBJ9" instead of "7".
            varConfig_LICENCE_MAIN.var_PROGRAM_KORISNIK_TYPE_ENUM = Enum_KORISNIK_INDEX.KNJIGOVODSTVO
            admin.StartOption_SERVIS_PODESAVANJE_EXTERNI_SUSTAVI_SOLSATO()
            Assert.Equal("OBJ9", BluePOSM_Pekara_Solsato.mod_public.PubVar_settings_PROGRAM_ID)
        End Using
    End Sub

    <Fact>
    Public Sub Bakery_system_discount_is_off_inside_the_hour_window_and_on_outside_it_and_saved()
        Dim before As String = app_directory
        Dim dir As String = Path.Combine(Path.GetTempPath(), "VariantsTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "cnfg"))
        app_directory = dir
        Try
            mod_custom_SOLSATO_IS_USED = True : mod_custom_SOLSATO_TIMER_ON_POPUST = True
            ' Two passes: hours 0 to 24 cover every hour, and a start and end both equal to the
            ' next hour leave the current hour outside the window (at 14:xx both are 15).
            For Each inside In {True, False}
                mod_custom_SOLSATO_TIMER_Interval_Hour_START = If(inside, 0, Now.Hour + 1)
                mod_custom_SOLSATO_TIMER_Interval_Hour_END = If(inside, 24, Now.Hour + 1)
                ' The discount starts in the opposite state to the one expected: inside the window
                ' it is turned off with type 0, outside it is turned on with type 2, and the
                ' percentage is 0 both times.
                varConfig_DISCOUNT = New cls_settings_popust With {.PopustActive = inside, .PopustType = 1, .PopustPostotak = 15}
                mod_pekara_solsato_INIT_ALL()
                ' The timer started by the module is disposed so it cannot change the discount
                ' after the assertions.
                Solsato_SISTEMSKI_POPUST_Timer.Dispose()
                ' Both the value in memory and the one saved under cnfg in the temporary folder
                ' must show the same result.
                Dim saved = CType(modFile_GetObject_Deserialized(dir & "\" & str_CONFIG_FILE_NAME_Discount), cls_settings_popust)
                For Each d In {varConfig_DISCOUNT, saved}
                    Assert.Equal(Not inside, d.PopustActive)
                    Assert.Equal(If(inside, 0, 2), d.PopustType)
                    Assert.Equal(0.0, d.PopustPostotak)
                Next
            Next
        Finally
            app_directory = before
            mod_custom_SOLSATO_IS_USED = False : mod_custom_SOLSATO_TIMER_ON_POPUST = False
            Directory.Delete(dir, True)
        End Try
    End Sub

End Class
