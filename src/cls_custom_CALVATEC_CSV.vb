''' <summary>
''' Builds semicolon-separated export text from rows placed in DTable_CSV. The constructor gives
''' DTable_CSV a fixed 15-column schema, and callers then add rows using those column names.
''' Get_CSV_String walks the rows in table order and reads each field through the mod_CONVERT_DATA
''' helpers. It formats the date, time and numbers and writes one line per row. The column names in
''' the schema and in Get_CSV_String must stay identical, because each value is looked up by name.
''' </summary>
Public Class cls_custom_CALVATEC_CSV

    Public selDay_START As Date
    Public selDay_END As Date

    Public DTable_STAVKE_RACUNA As DataTable
    ''' <summary>
    ''' The constructor fills this with the export schema; callers add rows to it, and
    ''' Get_CSV_String reads them in table order.
    ''' </summary>
    Public DTable_CSV As DataTable

    Sub New()
        ' Because the schema is created here, rows can be added by column name straight after
        ' construction, before any export call.
        DTable_CSV = mod_datatables_empty_Get_CALVATEC_CSV()
    End Sub
    ''' <summary>
    ''' Defines the 15 columns that Get_CSV_String reads, and each name must match the name used
    ''' there, because looking up a missing column name throws. The columns are typed, so a value
    ''' that cannot be converted to Int32, DateTime or Double is rejected when it is stored in a
    ''' row.
    ''' </summary>
    Private Function mod_datatables_empty_Get_CALVATEC_CSV() As DataTable
        Dim MyTable As New DataTable()

        MyTable.Columns.Add("field_POSLOVNI_PROSTOR", Type.GetType("System.String"))
        MyTable.Columns.Add("field_NAPLATNI_UREDAJ", Type.GetType("System.String"))
        MyTable.Columns.Add("field_PROFITNI_CENTAR", Type.GetType("System.String"))

        MyTable.Columns.Add("field_RACUN_BROJ", Type.GetType("System.Int32"))
        MyTable.Columns.Add("field_RACUN_DATE_TIME", Type.GetType("System.DateTime"))

        MyTable.Columns.Add("field_ARTIKAL_SIFRA", Type.GetType("System.String"))
        MyTable.Columns.Add("field_ARTIKAL_NAZIV", Type.GetType("System.String"))
        MyTable.Columns.Add("field_ARTIKAL_JMJ", Type.GetType("System.String"))

        MyTable.Columns.Add("field_ARTIKAL_KOLICINA", Type.GetType("System.Double"))
        MyTable.Columns.Add("field_ARTIKAL_PROS_NAB_VPC", Type.GetType("System.Double"))
        MyTable.Columns.Add("field_ARTIKAL_MPC", Type.GetType("System.Double"))

        MyTable.Columns.Add("field_ARTIKAL_UKUPNO_PDV", Type.GetType("System.Double"))
        MyTable.Columns.Add("field_ARTIKAL_UKUPNO_MPC", Type.GetType("System.Double"))
        MyTable.Columns.Add("field_ARTIKAL_UKUPNO_POV_NAK", Type.GetType("System.Double"))
        MyTable.Columns.Add("field_ARTIKAL_UKUPNO_POPUST", Type.GetType("System.Double"))

        Return MyTable
    End Function

    Public Function Get_CSV_String() As String

        ' The separator is written after every value, including the last, so each output line ends
        ' with a separator.
        Dim Izdvoj As String = ";"

        '_____________________________________
        Dim field_POSLOVNI_PROSTOR As String
        Dim field_NAPLATNI_UREDAJ As String
        Dim field_PROFITNI_CENTAR As String

        Dim field_RACUN_BROJ As Integer
        Dim field_RACUN_DATE_TIME As Date
        Dim field_RACUN_DATE As String
        Dim field_RACUN_TIME As String

        Dim field_ARTIKAL_SIFRA As String
        Dim field_ARTIKAL_NAZIV As String
        Dim field_ARTIKAL_JMJ As String

        Dim field_ARTIKAL_KOLICINA As Double
        Dim field_ARTIKAL_PROS_NAB_VPC As Double
        Dim field_ARTIKAL_MPC As Double

        Dim field_ARTIKAL_UKUPNO_PDV As Double
        Dim field_ARTIKAL_UKUPNO_MPC As Double
        Dim field_ARTIKAL_UKUPNO_POV_NAK As Double
        Dim field_ARTIKAL_UKUPNO_POPUST As Double
        '_____________________________________

        Dim CSV_String__DataRow_Item As New System.Text.StringBuilder

        Dim CSV_String__DataRow As System.Text.StringBuilder
        CSV_String__DataRow = New System.Text.StringBuilder

        ' Each row becomes one output line, and no header line is written; with no rows the method
        ' returns an empty string.
        For Each MyRow As DataRow In Me.DTable_CSV.Rows
            '_____________________________________
            field_POSLOVNI_PROSTOR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(MyRow("field_POSLOVNI_PROSTOR"))
            field_NAPLATNI_UREDAJ = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(MyRow("field_NAPLATNI_UREDAJ"))
            field_PROFITNI_CENTAR = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(MyRow("field_PROFITNI_CENTAR"))

            field_RACUN_BROJ = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(MyRow("field_RACUN_BROJ"))
            field_RACUN_DATE_TIME = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DATE(MyRow("field_RACUN_DATE_TIME"))
            ' The single date-time column is split into two output fields: a zero-padded day and
            ' month with a four-digit year, and the time.
            field_RACUN_DATE = field_RACUN_DATE_TIME.ToString("dd.MM.yyyy")
            ' HH is the 24-hour clock, so half past nine in the evening gives 21:30; the colon is
            ' replaced by the current culture's time separator.
            field_RACUN_TIME = field_RACUN_DATE_TIME.ToString("HH:mm")

            field_ARTIKAL_SIFRA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(MyRow("field_ARTIKAL_SIFRA"))
            field_ARTIKAL_NAZIV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(MyRow("field_ARTIKAL_NAZIV"))
            field_ARTIKAL_JMJ = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_TEXT(MyRow("field_ARTIKAL_JMJ"))

            field_ARTIKAL_KOLICINA = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_KOLICINA"))
            field_ARTIKAL_PROS_NAB_VPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_PROS_NAB_VPC"))
            field_ARTIKAL_MPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_MPC"))

            field_ARTIKAL_UKUPNO_PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_UKUPNO_PDV"))
            field_ARTIKAL_UKUPNO_MPC = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_UKUPNO_MPC"))
            field_ARTIKAL_UKUPNO_POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_UKUPNO_POV_NAK"))
            field_ARTIKAL_UKUPNO_POPUST = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(MyRow("field_ARTIKAL_UKUPNO_POPUST"))
            '_____________________________________

            CSV_String__DataRow_Item = New System.Text.StringBuilder

            '_______________________________________________

            CSV_String__DataRow_Item.Append(field_POSLOVNI_PROSTOR + Izdvoj)
            CSV_String__DataRow_Item.Append(field_NAPLATNI_UREDAJ + Izdvoj)
            CSV_String__DataRow_Item.Append(field_PROFITNI_CENTAR + Izdvoj)

            CSV_String__DataRow_Item.Append(field_RACUN_BROJ.ToString + Izdvoj)
            CSV_String__DataRow_Item.Append(field_RACUN_DATE + Izdvoj)
            CSV_String__DataRow_Item.Append(field_RACUN_TIME + Izdvoj)

            CSV_String__DataRow_Item.Append(field_ARTIKAL_SIFRA + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_NAZIV + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_JMJ + Izdvoj)

            ' #0.00 always gives two decimals and at least one integer digit, with no thousands
            ' grouping: 3 gives 3.00, 0.5 gives 0.50 and 1234.567 gives 1234.57. The decimal mark
            ' comes from the current culture, so where a comma is used, 3 gives 3,00.
            CSV_String__DataRow_Item.Append(field_ARTIKAL_KOLICINA.ToString("#0.00") + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_PROS_NAB_VPC.ToString("#0.00") + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_MPC.ToString("#0.00") + Izdvoj)

            CSV_String__DataRow_Item.Append(field_ARTIKAL_UKUPNO_PDV.ToString("#0.00") + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_UKUPNO_MPC.ToString("#0.00") + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_UKUPNO_POV_NAK.ToString("#0.00") + Izdvoj)
            CSV_String__DataRow_Item.Append(field_ARTIKAL_UKUPNO_POPUST.ToString("#0.00") + Izdvoj)
            '_______________________________________________

            CSV_String__DataRow_Item.Append("" + Izdvoj)
            CSV_String__DataRow_Item.Append("" + Izdvoj)
            '_______________________________________________
            CSV_String__DataRow.AppendLine(CSV_String__DataRow_Item.ToString)
        Next

        Return CSV_String__DataRow.ToString

    End Function
End Class
