' Builds report objects for daily cashier takings, sold articles (overall, per group, for one
' group, per tax group), a filtered special report, and the outgoing and incoming invoice books by
' calling SQL Server stored procedures. Every method follows the same sequence: it creates its own
' cls_db_DATABASE_API from DB_settings.v_CONNECTION_STRING, names the procedure, initializes the
' command, applies DB_timeout, adds parameters, fills a DataSet, and then post-processes the
' tables. Most material reports add a Double OSNOVICA column computed as TOTAL - PDV - POV_NAK
' before the tables go to a report constructor. Several methods treat an end date whose Year is 1
' (the default DateTime) as a request for a single day.
Imports System.Windows.Forms
Imports Newtonsoft
Imports System.Data.SqlClient

Partial Public Class cls_db_DATABASE


    ''' <summary>
    ''' Returns PO VRSTAMA PROMETA FINANCIJE by DJELATNIK ID
    ''' </summary>
    ''' <returns>cls_izvj_Fin_DJELATNIK object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_FINANCIJSKO_BY_DJELATNIK_ID(ByVal SelDay As DateTime, ByVal djelID As Integer, ByVal djelName As String) As cls_izvj_Fin_DJELATNIK
        Try
            ' Each call opens its own API object on the shared connection string, so calls do not
            ' share command or parameter state.
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet

            'set stored procedure
            DB_API.SQL = "Izvjesca_Get_FINANCIJSKO_BY_DJELATNIK_ID"
            ' Order matters. SQL must be set before InitializeCommand, and Command is cleared just
            ' before that call. The timeout line then dereferences Command, so InitializeCommand
            ' has to leave a command in place or that line fails.
            DB_API.Command = Nothing
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter_Output("@RET_DNEVNI_POLOG", SqlDbType.Decimal, 10, DBNull.Value)
            ' The date and the employee id pass through mod_CONVERT_DATA before binding. The
            ' employee name is not sent to the procedure; it is only copied onto the result below.
            DB_API.AddParameter("@day", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay))
            DB_API.AddParameter("@rz_djelatnik_id_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(djelID))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "Report")

            'RETURN OBJECT from Tables[1]
            Dim ResultObj As cls_izvj_Fin_DJELATNIK = New cls_izvj_Fin_DJELATNIK

            ' Under ADO.NET, an output parameter holds its value only after the command has run,
            ' so this read must stay after FillDataSet. The expression parses as (Value Is
            ' DBNull.Value) = False, which means the value is not null.
            If DB_API.Command.Parameters("@RET_DNEVNI_POLOG").Value Is DBNull.Value = False Then
                ResultObj.DnevniPolog = DB_API.Command.Parameters("@RET_DNEVNI_POLOG").Value
            Else
                ' A NULL daily deposit from the procedure becomes 0, so callers always get a
                ' number.
                ResultObj.DnevniPolog = 0
            End If

            ' The tables are taken by position, so the procedure must return the main payment-type
            ' result set first and the details second. A missing second result set makes Tables(1)
            ' throw, and the catch below wraps that error.
            ResultObj.Promet_PO_NACINU_PLACANJA_MAIN_DTable = ResultDataSet.Tables(0)
            ResultObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable = ResultDataSet.Tables(1)

            'initialize table of system data
            ResultObj.Fill_DataTable_PoNacinuPlacanja_SYS()

            'then we need to fill all datatable
            Dim iCount As Integer
            Dim iTot As Integer


            'total Kolicina
            ResultObj.tot_TOTAL = 0

            ' tot_TOTAL is the sum of the TOTAL column across every detail row. For example, rows
            ' with 10.5 and 4.5 give 15. With no rows the loop is skipped and the total stays 0.
            iTot = ResultObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows.Count
            For iCount = 0 To iTot - 1
                ResultObj.tot_TOTAL += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultObj.Promet_PO_NACINU_PLACANJA_DETAILS_DTable.Rows(iCount).Item("TOTAL"))

            Next

            ' The input day, id and name are stored on the result so the report carries its own
            ' selection criteria.
            ResultObj.SelectedDay = SelDay
            ResultObj.Djelatnik_ID = djelID
            ResultObj.Djelatnik_Name = djelName


            'now dispose all
            DB_API.Dispose()

            ' DB_API is disposed before returning on the success path. The DataTables handed to
            ' ResultObj belong to the DataSet, not the API object.
            Return ResultObj

        Catch ex As Exception
            ' Callers receive a new plain Exception that carries the caught message and the caught
            ' exception's InnerException, not the caught exception object itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns PRODANI ARTIKLI MATERIJALNO
    ''' </summary>
    ''' <returns>cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA(ByVal SelDay_Start As DateTime, ByVal SelDay_End As DateTime) As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno
        Try
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet
            Dim is_DAY As Boolean

            ' An end date with Year 1 means no end date was given, and the report is treated as a
            ' single day. Any real end date makes it a period report.
            If SelDay_End.Year = 1 Then
                is_DAY = True
                ' In single-day mode the procedure still receives both bounds, with start and end
                ' set to the same date.
                SelDay_End = SelDay_Start
            Else
                is_DAY = False
            End If


            'set stored procedure
            DB_API.Command = Nothing
            DB_API.SQL = "Izvjesca_Get_PRODANI_ARTIKLI"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_Start))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_End))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "list_prodani_artikli")

            'RETURN OBJECT from Tables[1]

            'first add column to detailed datatable - OSNOVICA
            ResultDataSet.Tables(1).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            'variables
            Dim iCount As Integer
            Dim iTot As Integer

            Dim Total As Double
            Dim PDV As Double
            Dim POV_NAK As Double


            'we will fill OSNOVICA for details datatable
            iTot = ResultDataSet.Tables(1).Rows.Count
            ' The OSNOVICA column was added just above. Without it, assigning Item("OSNOVICA")
            ' would throw because the column would not exist. Each row gets TOTAL - PDV - POV_NAK;
            ' for example, 125 - 20 - 5 gives 100. Zero rows leave the column empty.
            For iCount = 0 To iTot - 1
                ' Each amount goes through the DB-to-app Double conversion before the subtraction
                ' instead of being used as a raw row value.
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("TOTAL"))
                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(1).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next


            Dim ResultObj As cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno

            ' The period form of the constructor takes both dates. The single-day form takes only
            ' the start date, and enum_PeriodType is set to match after construction in both
            ' branches.
            If is_DAY = False Then
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno(ResultDataSet.Tables(0), _
                                                                         ResultDataSet.Tables(1), _
                                                                         SelDay_Start, _
                                                                         SelDay_End)
                ResultObj.enum_PeriodType = Enum_Period_Type.PERIOD

            Else
                'is single day
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Osnovno(ResultDataSet.Tables(0), _
                                                                         ResultDataSet.Tables(1), _
                                                                         SelDay_Start)
                ResultObj.enum_PeriodType = Enum_Period_Type.DNEVNO

            End If

            'now dispose all
            DB_API.Dispose()

            ' The result holds Tables(0) (summary) and Tables(1) (details with OSNOVICA), both
            ' taken by position from the procedure's result sets.
            Return ResultObj

        Catch ex As Exception
            ' The wrapping matches the other methods, so callers see a plain Exception whatever
            ' the source.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns POSEBNO IZVJESCE MATERIJALNO
    ''' </summary>
    ''' <returns>cls_izvj_Mat_POSEBNO object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_MATARIJALNO_POSEBNO_IZVJESCE(ByVal SelQueryParamsObj As cls_izvj_Mat_POSEBNO) As cls_izvj_Mat_POSEBNO
        Try
            Dim is_DAY As Boolean

            ' This check is the reverse of the other methods. Here a Selected_Day with Year 1
            ' means a period, using the Selected_Day_Start and Selected_Day_End already on the
            ' object. Any real Selected_Day means a single day.
            If SelQueryParamsObj.Selected_Day.Year = 1 Then
                is_DAY = False
            Else
                is_DAY = True
                ' For a single day, both bounds are overwritten with Selected_Day before they are
                ' bound as @day_start and @day_end. Any period bounds already set on the object
                ' are replaced.
                SelQueryParamsObj.Selected_Day_Start = SelQueryParamsObj.Selected_Day
                SelQueryParamsObj.Selected_Day_End = SelQueryParamsObj.Selected_Day
            End If


            ' The API object is created only after the date handling, so parameters are read from
            ' the adjusted Selected_Day_Start and Selected_Day_End.
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet


            'set stored procedure
            DB_API.SQL = "Izvjesca_Get_POSEBNO_IZVJESCE"
            DB_API.Command = Nothing
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelQueryParamsObj.Selected_Day_Start))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelQueryParamsObj.Selected_Day_End))
            ' The employee, payment type, company, orderer and till ids are all passed through the
            ' integer conversion as filters. How each value is interpreted is up to the procedure.
            DB_API.AddParameter("@DjelatnikID", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(SelQueryParamsObj.Djelatnik_ID))
            DB_API.AddParameter("@NacinPlacanjaID", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(SelQueryParamsObj.PayType_ID))
            DB_API.AddParameter("@TvrtkaID", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(SelQueryParamsObj.Tvrtka_ID))
            DB_API.AddParameter("@NaruciteljID", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(SelQueryParamsObj.Narucitelj_ID))
            DB_API.AddParameter("@KasaID", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(SelQueryParamsObj.Kasa_ID))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "MatPeriodPosIzvjesce")

            'RETURN OBJECT from Tables[1]
            With SelQueryParamsObj

                ' Unlike the other methods, the table is found by name, not by index. This relies
                ' on FillDataSet giving the first result set the name passed to it.
                .ResultDTable = ResultDataSet.Tables("MatPeriodPosIzvjesce")
                ' ResultDView is the table's DefaultView, so sorting or filtering through the view
                ' acts on these same rows and does not copy them.
                .ResultDView = .ResultDTable.DefaultView


                'once we have data, we should
                If is_DAY = False Then
                    ' Period type comes from the is_DAY decision above, which is based on
                    ' Selected_Day and not on the start and end dates.
                    .enum_PeriodType = Enum_Period_Type.PERIOD
                Else
                    .enum_PeriodType = Enum_Period_Type.DNEVNO
                End If

                'total amount
                Dim iCount As Integer
                Dim iTot As Integer

                iTot = .ResultDTable.Rows.Count
                ' Total is reset before summing, so a reused parameter object does not carry an
                ' old total forward.
                .Total = 0 'init

                For iCount = 0 To iTot - 1
                    ' This sums the Total column of every result row. For example, rows with 40
                    ' and 60 give 100, and an empty result leaves Total at 0.
                    .Total = .Total + mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(.ResultDTable.Rows(iCount).Item("Total"))
                Next

                'fill structure sort parameters, BY DEFAULT
                .SortBy_Index = 0 'default - by date
                ' Each new result gets sort index 0 and an empty sort description.
                .SortBy_Description = ""

            End With

            'now dispose all
            DB_API.Dispose()

            ' The returned value is SelQueryParamsObj itself, with the result table, view, period
            ' type, total and sort fields filled in.
            Return SelQueryParamsObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns PRODANI ARTIKLI MATERIJALNO PO GRUPAMA
    ''' </summary>
    ''' <returns>cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPAMA(ByVal SelDay_Start As DateTime, ByVal SelDay_End As DateTime) As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama
        Try
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet
            Dim is_DAY As Boolean

            ' Same single-day rule as the other article reports: an end date with Year 1 becomes
            ' the start date, and is_DAY is set to True.
            If SelDay_End.Year = 1 Then
                is_DAY = True
                SelDay_End = SelDay_Start
            Else
                is_DAY = False
            End If


            'set stored procedure
            DB_API.Command = Nothing
            DB_API.SQL = "Izvjesca_Get_PRODANI_ARTIKLI_PO_GRUPAMA"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_Start))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_End))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "list_prodani_artikli_po_grupama")

            'RETURN OBJECT from Tables[1]

            'first add column to detailed MATERIJAL datatable - OSNOVICA
            ResultDataSet.Tables(1).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))


            'add column to detailed USLUGE datatable - OSNOVICA
            ResultDataSet.Tables(2).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            'variables
            Dim iCount As Integer
            Dim iTot As Integer

            Dim Total As Double
            Dim PDV As Double
            Dim POV_NAK As Double


            'we will fill OSNOVICA for details MATERIJAL datatable
            iTot = ResultDataSet.Tables(1).Rows.Count
            ' This loop covers the first detail table, Tables(1), which the code labels MATERIJAL.
            ' OSNOVICA is TOTAL - PDV - POV_NAK per row; for example, 50 - 10 - 0 gives 40.
            For iCount = 0 To iTot - 1
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("TOTAL"))
                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(1).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next

            'we will fill OSNOVICA for details USLUGE datatable
            iTot = ResultDataSet.Tables(2).Rows.Count
            ' The same calculation runs on Tables(2), labelled USLUGE. Its OSNOVICA column was
            ' added separately above, so both detail tables expose the column under the same name.
            For iCount = 0 To iTot - 1
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("TOTAL"))
                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(2).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next


            Dim ResultObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama

            ' All four result sets go to the constructor by position. Tables(0) and Tables(3) are
            ' passed through without an OSNOVICA column or any other change.
            If is_DAY = False Then
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama(ResultDataSet.Tables(0), _
                                                                            ResultDataSet.Tables(1), _
                                                                            ResultDataSet.Tables(2), _
                                                                            ResultDataSet.Tables(3), _
                                                                            SelDay_Start, _
                                                                            SelDay_End)
                ResultObj.enum_PeriodType = Enum_Period_Type.PERIOD

            Else
                'is single day
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupama(ResultDataSet.Tables(0), _
                                                                            ResultDataSet.Tables(1), _
                                                                            ResultDataSet.Tables(2), _
                                                                            ResultDataSet.Tables(3), _
                                                                            SelDay_Start)
                ResultObj.enum_PeriodType = Enum_Period_Type.DNEVNO

            End If

            'now dispose all
            DB_API.Dispose()

            Return ResultObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns PRODANI ARTIKLI ODREDJENE GRUPE MATERIJALNO
    ''' </summary>
    ''' <returns>cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_GRUPI(ByVal grupa_ID As Integer, ByVal grupa_Name As String, ByVal SelDay_Start As DateTime, ByVal SelDay_End As DateTime) As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi
        Try
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet
            Dim is_DAY As Boolean

            ' A missing end date (Year 1) gives a single-day report for the chosen group, with the
            ' end bound set equal to the start.
            If SelDay_End.Year = 1 Then
                is_DAY = True
                SelDay_End = SelDay_Start
            Else
                is_DAY = False
            End If


            'set stored procedure
            DB_API.Command = Nothing
            DB_API.SQL = "Izvjesca_Get_PRODANI_ARTIKLI_PO_GRUPI"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@ar_grupa_fk", SqlDbType.Int, 10, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_INTEGER(grupa_ID))
            ' The group id is bound as @ar_grupa_fk together with the two dates. grupa_Name is not
            ' sent to the procedure and is used only by the result constructor.
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_Start))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_End))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "list_prodani_artikli_po_grupi")

            'RETURN OBJECT from Tables[1]
            'first add column to detailed datatable - OSNOVICA
            ResultDataSet.Tables(1).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            'variables
            Dim iCount As Integer
            Dim iTot As Integer

            Dim Total As Double
            Dim PDV As Double
            Dim POV_NAK As Double


            'we will fill OSNOVICA for details datatable
            iTot = ResultDataSet.Tables(1).Rows.Count
            ' OSNOVICA is filled for each detail row of the group as TOTAL - PDV - POV_NAK, the
            ' same formula as the other article reports.
            For iCount = 0 To iTot - 1
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("TOTAL"))
                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(1).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(1).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next

            Dim ResultObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi

            ' Argument order differs by form. The period constructor takes both dates before the
            ' group id and name, while the single-day constructor takes the start date followed
            ' directly by the id and name.
            If is_DAY = False Then
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi(ResultDataSet.Tables(0), _
                                                                          ResultDataSet.Tables(1), _
                                                                          SelDay_Start, _
                                                                          SelDay_End, _
                                                                          grupa_ID, _
                                                                          grupa_Name)
                ResultObj.enum_PeriodType = Enum_Period_Type.PERIOD

            Else
                'is single day
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Po_Grupi(ResultDataSet.Tables(0), _
                                                                          ResultDataSet.Tables(1), _
                                                                          SelDay_Start, _
                                                                          grupa_ID, _
                                                                          grupa_Name)
                ResultObj.enum_PeriodType = Enum_Period_Type.DNEVNO

            End If

            'now dispose all
            DB_API.Dispose()

            Return ResultObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns PRODANI ARTIKLI MATERIJALNO PO PDV GRUPAMA
    ''' </summary>
    ''' <returns>cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_MATARIJALNO_PRODAJA_ARTIKLA_PO_PDV_GRUPAMA(ByVal SelDay_Start As DateTime, ByVal SelDay_End As DateTime) As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama
        Try
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet
            Dim is_DAY As Boolean

            If SelDay_End.Year = 1 Then
                is_DAY = True
                SelDay_End = SelDay_Start
            Else
                is_DAY = False
            End If


            'set stored procedure
            DB_API.Command = Nothing
            DB_API.SQL = "Izvjesca_Get_PRODANI_ARTIKLI_PO_PDV_GRUPAMA"
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_Start))
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(SelDay_End))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "list_prodani_artikli")

            'RETURN OBJECT from Tables[1]

            'first add column to detailed datatable - for TOTALs of PDV, POV_NAK, TOTAL and COUNT
            ResultDataSet.Tables(1).Columns.Add("TOT_OSNOVICA", System.Type.GetType("System.Double"))
            ' Five Double columns for per-row totals are added to Tables(1). This method never
            ' writes to them, so they hold DBNull when the table is passed to the constructor.
            ResultDataSet.Tables(1).Columns.Add("TOT_PDV", System.Type.GetType("System.Double"))
            ResultDataSet.Tables(1).Columns.Add("TOT_UKUPNO", System.Type.GetType("System.Double"))
            ResultDataSet.Tables(1).Columns.Add("TOT_POV_NAK", System.Type.GetType("System.Double"))
            ResultDataSet.Tables(1).Columns.Add("TOT_COUNT", System.Type.GetType("System.Double"))


            'variables
            Dim iCount As Integer
            Dim iTot As Integer

            Dim Total As Double
            Dim PDV As Double
            Dim POV_NAK As Double


            'second add column to detailed datatable - MATERIJAL
            ResultDataSet.Tables(2).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            'we will fill OSNOVICA for details datatable
            iTot = ResultDataSet.Tables(2).Rows.Count
            ' Tables(2) is the MATERIJAL detail. Its OSNOVICA column was added just before this
            ' loop, and each row gets TOTAL - PDV - POV_NAK.
            For iCount = 0 To iTot - 1
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("TOTAL"))
                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(2).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next

            'third add column for table 3 for eventual total OSNOVICA
            ResultDataSet.Tables(3).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))

            ' Tables(3) gets the same OSNOVICA calculation. For example, a row with TOTAL 250, PDV
            ' 50 and POV_NAK 0 gets 200. Its column was also added just before the loop.
            iTot = ResultDataSet.Tables(3).Rows.Count
            For iCount = 0 To iTot - 1
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(3).Rows(iCount).Item("TOTAL"))
                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(3).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(3).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(3).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next

            Dim ResultObj As cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama

            ' The single-day branch passes only SelDay_Start. The period branch passes both
            ' bounds, and enum_PeriodType is set to match either way.
            If is_DAY = False Then
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama(ResultDataSet.Tables(0), _
                                                                            ResultDataSet.Tables(1), _
                                                                            ResultDataSet.Tables(2), _
                                                                            ResultDataSet.Tables(3), _
                                                                            SelDay_Start, _
                                                                            SelDay_End)
                ResultObj.enum_PeriodType = Enum_Period_Type.PERIOD

            Else
                'is single day
                ResultObj = New cls_izvj_Mat_PRODANI_ARTIKLI_Po_PDV_Grupama(ResultDataSet.Tables(0), _
                                                                        ResultDataSet.Tables(1), _
                                                                        ResultDataSet.Tables(2), _
                                                                        ResultDataSet.Tables(3), _
                                                                        SelDay_Start)
                ResultObj.enum_PeriodType = Enum_Period_Type.DNEVNO

            End If

            'now dispose all
            DB_API.Dispose()

            Return ResultObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns KNJIGA IZLAZNIH RACUNA MATERIJALNO
    ''' </summary>
    ''' <returns>cls_izvj_Knjiga_RACUNI_IZLAZNI object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_KNJIGA_IZLAZNIH_RACUNA_PERIOD(ByVal DateStart As DateTime, _
                                                                     ByVal DateEnd As DateTime) As cls_izvj_Knjiga_RACUNI_IZLAZNI
        Try
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet


            'set stored procedure
            DB_API.SQL = "Izvjesca_Get_KNJIGA_IZLAZNIH_RACUNA"
            DB_API.Command = Nothing
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, DateStart)
            ' These two dates are bound as received, without the mod_CONVERT_DATA date conversion
            ' the other methods apply. There is also no Year 1 single-day handling, so both bounds
            ' are used as given.
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, DateEnd)

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "KnjigaIzlaznihRacuna")

            'we will add column in table two - OSNOVICA
            ResultDataSet.Tables(2).Columns.Add("OSNOVICA", System.Type.GetType("System.Double"))
            'variables
            Dim iCount As Integer
            Dim iTot As Integer

            Dim Total As Double
            Dim PDV As Double
            Dim POV_NAK As Double

            'we will fill OSNOVICA for details datatable
            iTot = ResultDataSet.Tables(2).Rows.Count
            ' Only Tables(2) gets OSNOVICA, computed per row as TOTAL - PDV - POV_NAK. For
            ' example, 1000 - 200 - 0 gives 800. Tables(0) and Tables(1) are left unchanged.
            For iCount = 0 To iTot - 1
                Total = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("TOTAL"))

                PDV = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("PDV"))
                POV_NAK = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDataSet.Tables(2).Rows(iCount).Item("POV_NAK"))

                'OSNOVICA
                ResultDataSet.Tables(2).Rows(iCount).Item("OSNOVICA") = Total - PDV - POV_NAK

            Next

            ' The whole DataSet is handed to the constructor instead of individual tables, so the
            ' constructor works with every result set in the order the procedure returns them,
            ' including the modified Tables(2).
            Dim ResultObj As New cls_izvj_Knjiga_RACUNI_IZLAZNI(ResultDataSet, DateStart, DateEnd)

            'now dispose all
            DB_API.Dispose()

            Return ResultObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Returns KNJIGA ULAZNIH RACUNA MATERIJALNO
    ''' </summary>
    ''' <returns>cls_izvj_Knjiga_RACUNI_ULAZNI object</returns>
    ''' <remarks></remarks>
    ''' 
    Public Function DBase_Izvjesca_Get_KNJIGA_ULAZNIH_RACUNA_PERIOD(ByVal DateStart As DateTime, _
                                                                    ByVal DateEnd As DateTime) As cls_izvj_Knjiga_RACUNI_ULAZNI
        Try
            Dim DB_API As New cls_db_DATABASE_API(Me.DB_settings.v_CONNECTION_STRING)
            Dim ResultDataSet As New DataSet


            'set stored procedure
            DB_API.SQL = "Izvjesca_Get_KNJIGA_ULAZNIH_RACUNA"
            DB_API.Command = Nothing
            DB_API.InitializeCommand()
            DB_API.Command.CommandTimeout = Me.DB_timeout

            'add parameters
            DB_API.AddParameter("@day_start", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateStart))
            ' For the incoming book the dates go through mod_CONVERT_DATA before binding, unlike
            ' the outgoing book above. No OSNOVICA column is added here.
            DB_API.AddParameter("@day_end", SqlDbType.DateTime, 12, mod_CONVERT_DATA.mod_convert_data_APP_To_DB_Get_DATE(DateEnd))

            'fill dataset
            DB_API.FillDataSet(ResultDataSet, "KnjigaUlaznihRacuna")

            'most important
            Dim ResultObj As New cls_izvj_Knjiga_RACUNI_ULAZNI(ResultDataSet, DateStart, DateEnd, 0)

            'now dispose all
            DB_API.Dispose()

            ' The result is built from the unmodified DataSet, both dates and a literal 0 as the
            ' fourth argument. DB_API is disposed before returning.
            Return ResultObj

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


End Class
