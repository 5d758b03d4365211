''' <summary>
''' Builds small in-memory DataTables that list fixed choices, each row pairing an integer key with
''' a display value, for binding to selection lists in the UI. Every builder creates a new table,
''' adds typed columns, appends rows in a fixed order and returns it, so no table is cached or
''' shared between calls and callers may change the result freely. Most display strings come from
''' module-level variables and configuration objects defined elsewhere, read at call time, so labels
''' follow whatever those hold when the function runs. Builders wrapped in Try write the exception,
''' prefixed with a numeric tag, to the error log and return the table as built so far, possibly
''' with fewer rows or columns. The builders without Try let exceptions reach the caller.
''' </summary>
Public Module mod_DATATABLE_GET_DATA

    ''' <summary>
    ''' Single Int32 column of serial baud rates, added in ascending order so a bound list shows the
    ''' slowest first; a stored speed must be matched as an integer, for example 9600, not as text.
    ''' </summary>
    Public Function mod_datatables_get_COM_SPEED() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("COMspeed", Type.GetType("System.Int32"))
            ret_Datatable.Rows.Add(1200)
            ret_Datatable.Rows.Add(2400)
            ret_Datatable.Rows.Add(4800)
            ret_Datatable.Rows.Add(9600)
            ret_Datatable.Rows.Add(19200)
            ret_Datatable.Rows.Add(38400)
            ret_Datatable.Rows.Add(57600)
            ret_Datatable.Rows.Add(115200)
            Return ret_Datatable


        Catch e As Exception
            ' The partly built table is returned instead of Nothing, so a caller binding it never
            ' gets a null reference, only fewer rows.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Offers only the FILE and DRIVER interfaces; Interface_Const holds the enum's integer value,
    ''' so a selected value converts back to Enum_PrintInterface by a cast.
    ''' </summary>
    Public Function mod_datatables_get_PRINTER_INTERFACE_RACUN() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Interface_Const", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Interface_name", Type.GetType("System.String"))
            ret_Datatable.Rows.Add(Enum_PrintInterface.FILE, str_DATOTEKA)
            ret_Datatable.Rows.Add(Enum_PrintInterface.DRIVER, str_DRIVER)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Same two columns as the FILE/DRIVER builder with COM and LPT placed first, so either table
    ''' can be bound to a list using the same value and display member names.
    ''' </summary>
    Public Function mod_datatables_get_PRINTER_INTERFACE_OSTALO() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Interface_Const", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Interface_name", Type.GetType("System.String"))
            ret_Datatable.Rows.Add(Enum_PrintInterface.COM, str_COM)
            ret_Datatable.Rows.Add(Enum_PrintInterface.LPT, str_LPT)
            ret_Datatable.Rows.Add(Enum_PrintInterface.FILE, str_DATOTEKA)
            ret_Datatable.Rows.Add(Enum_PrintInterface.DRIVER, str_DRIVER)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' The column is added outside the Try, so even when enumerating printers fails the returned
    ''' table still has Printer_name and stays bindable; with no printers installed it is simply
    ''' empty.
    ''' </summary>
    Public Function mod_datatables_get_PRINTER_WINDOWS() As DataTable
        Dim ret_Datatable As New DataTable
        ret_Datatable.Columns.Add("Printer_name", Type.GetType("System.String"))
        Dim var_printer_name As String

        Try

            ' InstalledPrinters yields printer names as strings in the order the system reports
            ' them; each becomes a one-cell row.
            For Each var_printer_name In Printing.PrinterSettings.InstalledPrinters
                ret_Datatable.Rows.Add(var_printer_name)
            Next

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("5425233444" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try

    End Function

    ''' <summary>
    ''' Keys 1 to 3 are fixed while the names come from the configured descriptions, so renaming a
    ''' level changes only the label and never the stored key. There is no Try here, so an exception
    ''' while reading the configuration reaches the caller.
    ''' </summary>
    Public Function mod_datatables_get_NIVO_CIJENA() As DataTable
        Dim ret_Datatable As New DataTable
        ret_Datatable.Columns.Add("NivoIndex", Type.GetType("System.Int32"))
        ret_Datatable.Columns.Add("NivoName", Type.GetType("System.String"))

        ret_Datatable.Rows.Add(1, varConfig_NIVO_CIJENA_OPIS.Nivo_POPUST_1_Description)
        ret_Datatable.Rows.Add(2, varConfig_NIVO_CIJENA_OPIS.Nivo_POPUST_2_Description)
        ret_Datatable.Rows.Add(3, varConfig_NIVO_CIJENA_OPIS.Nivo_POPUST_3_Description)

        Return ret_Datatable

    End Function

    ''' <summary>
    ''' Labels are literal text here, not configurable strings, and keys run 1 to 3.
    ''' </summary>
    Public Function mod_datatables_get_VAGA_TYPES() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("VagaIndex", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("VagaName", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(1, "VAGA 1")
            ret_Datatable.Rows.Add(2, "VAGA 2")
            ret_Datatable.Rows.Add(3, "VAGA 3")

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Keys start at 0, so the first row is the 0 value and the second the 1 value.
    ''' </summary>
    Public Function mod_datatables_get_OTVORENO_ZATVORENO() As DataTable
        Dim ret_Datatable As New DataTable
        ret_Datatable.Columns.Add("ID", Type.GetType("System.Int32"))
        ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

        ret_Datatable.Rows.Add(0, str_OTVORENO)
        ret_Datatable.Rows.Add(1, str_ZATVORENO)

        Return ret_Datatable

    End Function

    ''' <summary>
    ''' Row order, not key order, sets the display order: 16 and 17 follow 3, and 91 sits between 6
    ''' and 8. The keys are what gets stored, so rows can be reordered safely for display, but
    ''' changing a number changes which option a saved setting points to.
    ''' </summary>
    Public Function mod_datatables_get_CUSTOM_OPTION() As DataTable
        Dim ret_Datatable As New DataTable
        ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
        ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

        ret_Datatable.Rows.Add(1, str_CustomOption_KALKULATOR)
        ret_Datatable.Rows.Add(2, str_CustomOption_LADICA)
        ret_Datatable.Rows.Add(3, str_CustomOption_ZAKLJUCAK_VRSTE_PLACANJA)
        ret_Datatable.Rows.Add(16, str_CustomOption_ZAKLJUCAK_GOTOVINA)
        ret_Datatable.Rows.Add(17, str_CustomOption_ZAKLJUCAK_KARTICA)
        ret_Datatable.Rows.Add(4, str_CustomOption_POPUST_RACUN)
        ret_Datatable.Rows.Add(6, str_CustomOption_RACUN_NAPOMENA)
        ret_Datatable.Rows.Add(91, str_CustomOption_TIP_RACUNA)
        ret_Datatable.Rows.Add(8, str_CustomOption_POPUSTNE_CIJENE)
        ret_Datatable.Rows.Add(90, str_CustomOption_NAPOJNICE)
        ret_Datatable.Rows.Add(5, str_CustomOption_POPUST_STAVKA)
        ret_Datatable.Rows.Add(7, str_CustomOption_CIJENA_STAVKE)
        ret_Datatable.Rows.Add(15, str_CustomOption_NAPOMENA_STAVKE)
        ret_Datatable.Rows.Add(9, str_CustomOption_IZVJESTAJI)
        ret_Datatable.Rows.Add(10, str_CustomOption_PONUDE)
        ret_Datatable.Rows.Add(11, str_CustomOption_TVRTKE)
        ret_Datatable.Rows.Add(13, str_CustomOption_FISKALIZACIJA)
        ret_Datatable.Rows.Add(50, str_CustomOption_KOLICINA_SA_VAGE)
        ret_Datatable.Rows.Add(60, str_CustomOption_OSTATAK_ZA_VRACANJE) 'Customer Display Osnovne opcije
        Return ret_Datatable

    End Function

    ''' <summary>
    ''' Declared without an As clause, so callers receive the table typed as Object. Keys run 0 to
    ''' 5, with 0 for the classic barcode type and 1 to 5 for the quantity variants.
    ''' </summary>
    Public Function mod_datatables_get_BARKOD_PARSER_TYPE()
        Dim ret_Datatable As New DataTable
        ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
        ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

        ret_Datatable.Rows.Add(0, str_BARCODE_TYPE_CLASSIC)
        ret_Datatable.Rows.Add(1, str_BARCODE_TYPE_KOLICINA_1)
        ret_Datatable.Rows.Add(2, str_BARCODE_TYPE_KOLICINA_2)
        ret_Datatable.Rows.Add(3, str_BARCODE_TYPE_KOLICINA_3)
        ret_Datatable.Rows.Add(4, str_BARCODE_TYPE_KOLICINA_4)
        ret_Datatable.Rows.Add(5, str_BARCODE_TYPE_KOLICINA_5)

        Return ret_Datatable

    End Function

    ''' <summary>
    ''' Two rows keyed 0 and 1, with 0 paired to str_RACUNI_BEZ_POPUSTA.
    ''' </summary>
    Public Function mod_datatables_get_POPUST_OPCIJE() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(0, str_RACUNI_BEZ_POPUSTA)
            ret_Datatable.Rows.Add(1, str_RACUNI_SA_POPUSTOM)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try

    End Function

    ''' <summary>
    ''' Keys 1 and 2 carry the labels str_PC and str_TOUCH in that order.
    ''' </summary>
    Public Function mod_datatables_get_PROGRAM_TYPES() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(1, str_PC)
            ret_Datatable.Rows.Add(2, str_TOUCH)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Three user types keyed 1 to 3 in the listed order.
    ''' </summary>
    Public Function mod_datatables_get_PROGRAM_USER_TYPES() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(1, str_BLAGAJNA)
            ret_Datatable.Rows.Add(2, str_UDALJENI_PRISTUP)
            ret_Datatable.Rows.Add(3, str_KNJIGOVODSTVO)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Two registration kinds keyed 1 and 2; without a Try, any exception reaches the caller.
    ''' </summary>
    Public Function mod_datatables_get_REGISTRACIJA_TRAJNA_VREMENSKA() As DataTable
        Dim ret_Datatable As New DataTable

        ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
        ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

        ret_Datatable.Rows.Add(1, str_frmCjeniklist_REG_TRAJNA)
        ret_Datatable.Rows.Add(2, str_frmCjeniklist_REG_VREMENSKA)

        Return ret_Datatable
    End Function

    ''' <summary>
    ''' Keys come from Enum_ERACUN_PROVIDERI, so the stored value follows the enum's numbers rather
    ''' than the row position.
    ''' </summary>
    Public Function mod_datatables_get_E_RACUNI_PROVIDERS() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))


            ret_Datatable.Rows.Add(Enum_ERACUN_PROVIDERI.BEZ_PROVIDERA, str_NEPOZNATI_POSREDNIK)
            ret_Datatable.Rows.Add(Enum_ERACUN_PROVIDERI.E_POSLOVANJE, str_EPOSLOVANJE)
            ret_Datatable.Rows.Add(Enum_ERACUN_PROVIDERI.MER, str_MOJ_E_RACUN)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Holds a single row keyed 1, so a list bound to it offers one choice.
    ''' </summary>
    Public Function mod_datatables_get_EMAIL_DEFAULT_PROVIDERS() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(1, str_BLUEPOS_REPORT_PLAVO_ST_HR)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Three licence kinds keyed 1 to 3 in the listed order.
    ''' </summary>
    Public Function mod_datatables_get_TIP_LICENCE() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(1, str_TRAJNO)
            ret_Datatable.Rows.Add(2, str_SEZONSKI)
            ret_Datatable.Rows.Add(3, str_NAJAM)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Two email setting choices keyed 1 and 2, built without a Try.
    ''' </summary>
    Public Function mod_datatables_get_EMAIL_SEND_POSTAVKE() As DataTable
        Dim ret_Datatable As New DataTable

        ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
        ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

        ret_Datatable.Rows.Add(1, str_PREDEFINIRANI_EMAIL)
        ret_Datatable.Rows.Add(2, str_PRILAGODENI_EMAIL)

        Return ret_Datatable
    End Function

    ''' <summary>
    ''' Device model labels are literal strings keyed 1 to 8 in listed order; a stored key therefore
    ''' identifies a model only as long as this order is kept.
    ''' </summary>
    Public Function mod_datatables_get_M2PAY_TIP_UREDAJA() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(1, "PAXA35")
            ret_Datatable.Rows.Add(2, "PAXA50")
            ret_Datatable.Rows.Add(3, "PAXA50S")
            ret_Datatable.Rows.Add(4, "PAXA80")
            ret_Datatable.Rows.Add(5, "PAXA910S")
            ret_Datatable.Rows.Add(6, "PAXA920")
            ret_Datatable.Rows.Add(7, "PAXA920PRO")
            ret_Datatable.Rows.Add(8, "PAXA8900")

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1200308" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function

    ''' <summary>
    ''' Key 0 is paired with str_RACUNI_SA_NAPOJNICOM and key 1 with str_RACUNI_BEZ_NAPOJNICE, the
    ''' reverse of the SA/BEZ pairing in mod_datatables_get_POPUST_OPCIJE, so code reading these
    ''' keys must not assume 0 means the same thing in both tables.
    ''' </summary>
    Public Function mod_datatables_get_OPCIJE_RACUNI_SA_BEZ_NAPOJNICE() As DataTable
        Dim ret_Datatable As New DataTable

        Try
            ret_Datatable.Columns.Add("Index", Type.GetType("System.Int32"))
            ret_Datatable.Columns.Add("Name", Type.GetType("System.String"))

            ret_Datatable.Rows.Add(0, str_RACUNI_SA_NAPOJNICOM)
            ret_Datatable.Rows.Add(1, str_RACUNI_BEZ_NAPOJNICE)

            Return ret_Datatable

        Catch e As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & e.ToString)
            Return ret_Datatable
        End Try
    End Function
End Module
