Imports System.Globalization
Imports System.Threading

' The shared conversions between database and program values, and the settings files.
Public Class CoreModulesTests

    ' The culture the program sets in Sub main (mod_STARTUP).
    Private Shared Function CroatianCulture() As CultureInfo
        ' The separators and the date pattern are set explicitly, so the parsing tests do not
        ' depend on the machine's regional settings.
        Dim hr As New CultureInfo("hr-HR", True)
        hr.NumberFormat.NumberDecimalSeparator = ","
        hr.NumberFormat.NumberGroupSeparator = "."
        hr.DateTimeFormat.ShortDatePattern = "dd.MM.yyyy"
        Return hr
    End Function

    <Fact>
    Public Sub Database_nulls_become_the_program_empty_values_and_go_back_as_nulls()
        ' A database null becomes "" for text, 0.0 for a double, −1 for an integer, a year-1 date
        ' for a date and False for a Boolean.
        Assert.Equal("", mod_convert_data_DB_To_APP_Get_TEXT(DBNull.Value))
        Assert.Equal(0.0, mod_convert_data_DB_To_APP_Get_DOUBLE(DBNull.Value))
        Assert.Equal(-1, mod_convert_data_DB_To_APP_Get_INTEGER(DBNull.Value))
        Assert.Equal(1, mod_convert_data_DB_To_APP_Get_DATE(DBNull.Value).Year)
        Assert.False(mod_convert_data_DB_To_APP_Get_BOOLEAN(DBNull.Value))

        ' The reverse direction: −1, a Nothing date and Nothing text must all give the single
        ' DBNull.Value instance, which is what Assert.Same checks.
        Assert.Same(DBNull.Value, mod_convert_data_APP_To_DB_Get_INTEGER(-1))
        Assert.Same(DBNull.Value, mod_convert_data_APP_To_DB_Get_DATE(Nothing))
        Assert.Same(DBNull.Value, mod_convert_data_APP_To_DB_Get_TEXT(Nothing))
        ' a price sent through the integer conversion keeps its cents
        Assert.Equal(12.5, CDbl(mod_convert_data_APP_To_DB_Get_INTEGER(12.5)))
        ' A Decimal from the database read as an integer gives 7.
        Assert.Equal(7, mod_convert_data_DB_To_APP_Get_INTEGER(7D))
    End Sub

    <Fact>
    Public Sub Typed_numbers_are_read_with_the_decimal_comma_under_hr_HR()
        ' CurrentCulture belongs to the thread, and the test runner may reuse that thread for
        ' other tests, so the previous culture is saved and restored in Finally.
        Dim before As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = CroatianCulture()
        Try
            Assert.Equal(12.5, mod_convert_data_STRING_To_DOUBLE("12,50"))
            ' Under this culture the dot is the group separator and the surrounding spaces are
            ' ignored, so " 1.234,50 " reads as 1234.5.
            Assert.Equal(1234.5, mod_convert_data_STRING_To_DOUBLE(" 1.234,50 "))
            ' Formatting 1234.5 with "####,##0.00" under hr-HR gives "1.234,50", and the
            ' database-to-program conversion must read that text back to 1234.5.
            Assert.Equal(1234.5, mod_convert_data_DB_To_APP_Get_DOUBLE((1234.5).ToString("####,##0.00")))
            ' Empty text and a lone minus give 0.0 rather than an exception.
            Assert.Equal(0.0, mod_convert_data_STRING_To_DOUBLE(""))
            Assert.Equal(0.0, mod_convert_data_STRING_To_DOUBLE("-"))
            ' an empty id box means "not set"
            Assert.Equal(-1, mod_convert_data_STRING_To_INTEGER(""))
            Assert.Equal(42, mod_convert_data_STRING_To_INTEGER("42"))
        Finally
            Thread.CurrentThread.CurrentCulture = before
        End Try
    End Sub

    <Fact>
    Public Sub Task_file_values_read_back_as_written()
        ' Dates are written as dd.MM.yyyy with an optional HH:mm. Without a time the result is
        ' midnight, and empty text gives a year-1 date.
        Assert.Equal(New Date(2024, 3, 5, 14, 30, 0), mod_convert_data_STRING_To_DATE("05.03.2024 14:30"))
        Assert.Equal(New Date(2024, 3, 5), mod_convert_data_STRING_To_DATE("05.03.2024"))
        Assert.Equal(1, mod_convert_data_STRING_To_DATE("").Year)
        ' "True" and "False" are the texts that Boolean.ToString writes.
        Assert.True(mod_convert_data_STRING_To_BOOLEAN("True"))
        Assert.False(mod_convert_data_STRING_To_BOOLEAN("False"))
    End Sub

    <Fact>
    Public Sub Settings_file_reads_back_what_was_saved_and_a_missing_file_gives_Nothing()
        ' A new GUID makes the folder unique to each run. The folder is not created here, so the
        ' first read runs against a path that does not exist.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "core_modules_" & Guid.NewGuid.ToString("N"))
        Dim fileName As String = IO.Path.Combine(folder, "master.bps")
        Try
            Assert.Null(modFile_GetObject_Deserialized(fileName))

            Dim saved As New cls_settings_master
            saved.v_Ping_ID = 17
            ' The Croatian letters check that text survives the save and read round trip
            ' unchanged.
            saved.v_master_Var_MESSAGE = "Poruka čćžšđ"
            saved.v_master_Var_DATE_LIC_END = New Date(2026, 12, 31)
            modFile_SaveObject_Serialized(saved, fileName)

            Dim read As cls_settings_master = CType(modFile_GetObject_Deserialized(fileName), cls_settings_master)
            Assert.Equal(17, read.v_Ping_ID)
            Assert.Equal("Poruka čćžšđ", read.v_master_Var_MESSAGE)
            Assert.Equal(New Date(2026, 12, 31), read.v_master_Var_DATE_LIC_END)
            ' v_master_Index_PING was never set before saving, and the test expects it to read
            ' back as −1.
            Assert.Equal(-1, read.v_master_Index_PING)

            ' a plain value (the saved clock) too
            modFile_SaveObject_Serialized(New Date(2025, 1, 2, 3, 4, 5), fileName)
            ' CDate unboxes the Object that the deserializer returns.
            Assert.Equal(New Date(2025, 1, 2, 3, 4, 5), CDate(modFile_GetObject_Deserialized(fileName)))

            ' DeleteFile must report True for a file it removed, and the file must then no longer
            ' exist.
            Assert.True(modFile_DeleteFile(fileName))
            Assert.False(modFile_FileExist(fileName))
        Finally
            ' The whole folder is removed even when an assertion above failed.
            If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class
