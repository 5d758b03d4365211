' The administration part: automatic tasks, settings dialogs saved to their files, the business-year list, the
' CSV backup files and the receipt printer model.
Imports System.Globalization
Imports System.IO
Imports System.Threading

Public Class AdminTests

    ''' <summary>Runs a test with app_directory in a fresh temporary folder and puts the old one back.</summary>
    Private Shared Sub InTempAppDirectory(work As Action(Of String))
        Dim before As String = app_directory
        Dim dir As String = Path.Combine(Path.GetTempPath(), "AdminTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        app_directory = dir
        Try
            work(dir)
        Finally
            app_directory = before
            Try
                Directory.Delete(dir, True)
            Catch
            End Try
        End Try
    End Sub

    Private Shared Sub PcLayout()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
    End Sub

    Private Shared Function Row(grid As Infragistics.Win.UltraWinGrid.UltraGrid, id As Integer) As Infragistics.Win.UltraWinGrid.UltraGridRow
        For i As Integer = 0 To grid.Rows.Count - 1
            If CInt(grid.Rows(i).Cells("Settings_ID").Value) = id Then Return grid.Rows(i)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Due_tasks_run_once_and_only_valid_unfinished_ones_are_due()
        InTempAppDirectory(
            Sub(dir)
                Dim tasks As String = Path.Combine(dir, "tasks")
                Directory.CreateDirectory(tasks)
                Dim head = Function(name As String, type As String, planned As String, finished As String) _
                    "Task_Name = " & name & vbCrLf & "Task_Type = " & type & vbCrLf & "Planned_Time = " & planned & vbCrLf &
                    "Execution_Time = " & vbCrLf & "Finished = " & finished & vbCrLf & vbCrLf & "<body>" & vbCrLf & vbCrLf
                File.WriteAllText(Path.Combine(tasks, "1.txt"), head("PDV ulaz", "Postavke fiskalizacije", "01.01.2020", "False") & "U_SUSTAV_PDV_A = TRUE")
                File.WriteAllText(Path.Combine(tasks, "2.txt"), head("Buduci", "SQL skripta", "01.01.2999", "False") & "SELECT 1")
                File.WriteAllText(Path.Combine(tasks, "3.txt"), head("Gotov", "SQL skripta", "01.01.2020", "True") & "SELECT 1")
                File.WriteAllText(Path.Combine(tasks, "4.txt"), "Task_Name = bez tijela")
                File.WriteAllText(Path.Combine(tasks, "readme.txt"), "upute")

                Dim all As cls_ser_TASK_List = mod_task_Get_TASK_ALL()
                Assert.Equal(4, all.List_Tasks.Count)
                Assert.Equal(4, all.Tasks_DTable.Rows.Count)
                Assert.False(all.List_Tasks.Single(Function(t) t.main_full_file_name = "4.txt").p_Task_OK)
                Dim due = all.Get_Tasks_For_Execute(Now)
                Assert.Equal({"PDV ulaz"}, due.Select(Function(t) t.v_Name).ToArray())

                PcLayout()
                varConfig_FISKALIZACIJA = New cls_settings_fiskalizacija With {.v_U_Sustavu_PDV = False}
                Using frm As New frm_Service_Pod_Dod_AUTO_TASK_Execute
                    frm.SetData(due)
                    frm.StartOption_IZVRSI()
                    Assert.Equal(DialogResult.OK, frm.DialogResult)
                    Assert.Equal("", frm.Var_Error)
                End Using
                Assert.True(varConfig_FISKALIZACIJA.v_U_Sustavu_PDV)
                Assert.True(File.Exists(Path.Combine(dir, "cnfg", "bpos_fiskal.bps")))
                ' the task file now says it is finished, so it is no longer due
                Assert.Empty(mod_task_Get_TASK_ALL().Get_Tasks_For_Execute(Now))
            End Sub)
    End Sub

    <Fact>
    Public Sub Receipt_settings_changed_in_the_grid_are_saved_and_read_back_after_reopening()
        InTempAppDirectory(
            Sub(dir)
                PcLayout()
                varConfig_RAD_RACUNI = Init_Config_Default_PODESAVANJE_RADA_RACUNI()
                Using frm As New frm_Service_Pod_Rada_RACUNI
                    frm.DisplayCurrentConfig()
                    Row(frm.UltraGrid_Main, 41201).Cells("Settings_Value").Value = 250
                    Row(frm.UltraGrid_Main, 41002).Cells("Settings_Value").Value = str_DA
                    frm.SaveNewConfigParams()
                End Using
                varConfig_RAD_RACUNI = Nothing
                Init_Config_PODESAVANJE_RADA_RACUNI()
                Assert.Equal(250, varConfig_RAD_RACUNI.varConfig_MAXIMALNA_KOLICINA_ARTIKLA)
                Assert.True(varConfig_RAD_RACUNI.varConfig_NEGATIVNA_KOLICINA_ARTIKLA)
                ' values not touched keep their defaults
                Assert.True(varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA)
                Assert.False(varConfig_RAD_RACUNI.varConfig_OTVORENI_RACUN)
            End Sub)
    End Sub

    <Fact>
    Public Sub Manager_rights_go_to_the_manager_file_and_leave_the_employee_rights_alone()
        InTempAppDirectory(
            Sub(dir)
                PcLayout()
                varConfig_DJELATNIK_DIO = New cls_settings_djelatnik With {.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = False}
                varConfig_VODITELJSKI_DIO = New cls_settings_djelatnik With {.var_CONFIG_Djelatnik_RACUN_STORNIRANJE = False}
                Using frm As New frm_Service_Pod_Rada_PRAVA_RADA(str_frmDjelatnik_Status_VODITELJ)
                    frm.DisplayCurrentConfig()
                    Row(frm.UltraGrid_Main, 46003).Cells("Settings_Value").Value = str_DA
                    frm.SaveNewConfigParams()
                End Using
                Assert.True(varConfig_VODITELJSKI_DIO.var_CONFIG_Djelatnik_RACUN_STORNIRANJE)
                Assert.False(varConfig_DJELATNIK_DIO.var_CONFIG_Djelatnik_RACUN_STORNIRANJE)
                Assert.True(File.Exists(Path.Combine(dir, "cnfg", "bposm_vod.bps")))
                Assert.False(File.Exists(Path.Combine(dir, "cnfg", "bposm_djel.bps")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Picking_another_business_year_gives_its_database_on_the_same_server()
        PcLayout()
        Dim years As New DataTable
        years.Columns.Add("DbaseName", GetType(String))
        years.Columns.Add("DbaseYear", GetType(Integer))
        years.Rows.Add("BluePOSM_2023", 2023)
        years.Rows.Add("BluePOSM_2024", 2024)
        Dim current As New cls_settings_dbase("127.0.0.1,1433", "BluePOSM_2024", "sa", "standin", 2024)
        Using frm As New frm_Dbase_DATABASE_List
            frm.DisplayData(years, current)
            mod_ultra_grid_SelectRow(frm.UltraGrid_Main, "DbaseName", "BluePOSM_2023")
            frm.StartOption_ODABERI()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.True(frm.IsNewDBselected)
            Assert.Equal("BluePOSM_2023", frm.NewDBBSettings.DBase_DBASE_NAME)
            Assert.Equal(2023, frm.NewDBBSettings.CurrentBussinessYear)
            Assert.Equal("server=127.0.0.1,1433;database=BluePOSM_2023;uid=sa;pwd=standin;", frm.NewDBBSettings.v_CONNECTION_STRING)

            mod_ultra_grid_SelectRow(frm.UltraGrid_Main, "DbaseName", "BluePOSM_2024")
            frm.StartOption_ODABERI()
            Assert.False(frm.IsNewDBselected)
        End Using
    End Sub

    <Fact>
    Public Sub Csv_backup_writes_culture_free_values_and_lists_each_archive()
        Dim before As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("hr-HR")
        Try
            InTempAppDirectory(
                Sub(dir)
                    Dim dt As New DataTable
                    dt.Columns.Add("naziv", GetType(String))
                    dt.Columns.Add("cijena", GetType(Decimal))
                    dt.Columns.Add("vrijeme", GetType(Date))
                    dt.Rows.Add("Kava; velika", 12.5D, New Date(2024, 3, 5, 14, 30, 0))
                    dt.Rows.Add("Sok ""Naranča""", 3.2D, DBNull.Value)
                    Dim csv As String = Path.Combine(dir, "ARTIKLI.csv")
                    mod_backup_restore_csv_WRITE_TABLE_CSV(dt, csv)
                    Assert.Equal({"naziv;cijena;vrijeme", """Kava; velika"";12.5;2024-03-05 14:30:00", """Sok """"Naranča"""""";3.2;"},
                                 File.ReadAllLines(csv))

                    var_Config_DBASE = New cls_settings_dbase("h", "BluePOSM_2024", "u", "p", 2024)
                    mod_backup_restore_csv_SAVE_XML_BACKUP(csv)
                    mod_backup_restore_csv_SAVE_XML_BACKUP(csv)
                    mod_backup_restore_csv_SAVE_XML_BACKUP("")
                    Dim ds As New DataSet
                    ds.ReadXml(Path.Combine(dir, "BluePOSM_Backup", "backup_csv.xml"))
                    Assert.Equal(2, ds.Tables("ARHIVA").Rows.Count)
                    Assert.Equal("ARTIKLI.csv", ds.Tables("ARHIVA").Rows(1)("Datoteka"))
                End Sub)
        Finally
            Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub

    <Fact>
    Public Sub Printer_model_sets_line_widths_that_add_up_and_turns_codes_into_control_characters()
        InTempAppDirectory(
            Sub(dir)
                PcLayout()
                Dim models As New cls_osn__LIST
                models.Lista_DTable = New DataTable
                For Each c In {"sypr_name", "sypr_cntr_text_normal", "sypr_cntr_text_bold_1", "sypr_cntr_text_bold_2", "sypr_cntr_ladica", "sypr_cntr_rezac", "sypr_description"}
                    models.Lista_DTable.Columns.Add(c, GetType(String))
                Next
                For Each c In {"sypr_N", "sypr_B1", "sypr_B2"}
                    models.Lista_DTable.Columns.Add(c, GetType(Integer))
                Next
                models.Lista_DTable.Rows.Add("Epson 42", "27,33,0", "27,33,16", "27,33,48", "27,112,0,25,250", "29,86,66,0", "", 42, 42, 21)
                models.Lista_DView = models.Lista_DTable.DefaultView
                Dim cfg As cls_settings_printer_pos_racun = Init_Config_Default_PrintInfoObj()
                cfg.CurrentPRINTER_NAME = "Epson 42"
                Using frm As New frm_Service_Pod_Ispis_PRINTER_RACUN_POS(models)
                    frm.InitCurrentPrintConfig(cfg)
                    frm.StartOption_MODEL()
                End Using
                Dim ps As cls_print_SETTINGS = varConfig_PRINTER_POS.PrintSettingsObj
                Assert.Equal(42, ps.var_ChNr_NORMAL_TOTALNUMBER)
                Assert.Equal(42, ps.var_ChNr_NORMAL_LEFT_STRING + ps.var_ChNr_NORMAL_RIGHT_STRING)
                Assert.Equal(42, ps.var_ChNr_NORMAL_COL1_STRING + ps.var_ChNr_NORMAL_COL2_STRING + ps.var_ChNr_NORMAL_COL3_STRING)
                Assert.Equal(21, ps.var_ChNr_BOLD_2_LEFT_STRING + ps.var_ChNr_BOLD_2_RIGHT_STRING)
                Assert.Equal(ChrW(27) & ChrW(33) & ChrW(0), ps.CONTROL_TextNormal)
                Assert.Equal("27,112,0,25,250", ps.CONTROL_SOURCE_Ladica)
                Assert.True(File.Exists(Path.Combine(dir, "cnfg", "bpos_printer_pos.bps")))
            End Sub)
    End Sub

End Class
