''' <summary>
''' Uses table 0 of the DataSet as the report and sums its pr_osnovica, pr_pdv and pr_ukupno columns
''' into the count_ totals. It also records the date range, the year and the period type, and logs
''' any error under code 220102.
''' </summary>
Public Class cls_izvj_Knjiga_RACUNI_ULAZNI

    Public enum_PeriodType As Enum_Period_Type

    Public Selected_Day_Start As Date
    Public Selected_Day_End As Date
    Public Selected_Year As Integer

    Public ResultDTable As DataTable
    Public ResultDView As DataView

    Public count_OSNOVICA As Double
    Public count_PDV As Double
    Public count_UKUPNO As Double

    Public Sub New(ByVal InDSet As DataSet, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal Year As Integer)

        Try

            Selected_Day_Start = DateStart
            Selected_Day_End = DateEnd
            Selected_Year = Year
            ' A Year of 0 gives PERIOD, and any other value gives GODISNJE.
            If Year = 0 Then
                enum_PeriodType = Enum_Period_Type.PERIOD
            Else
                enum_PeriodType = Enum_Period_Type.GODISNJE
            End If

            count_OSNOVICA = 0
            count_PDV = 0
            count_UKUPNO = 0

            ' This is the DataSet's own table, not a copy, so changes made through ResultDTable
            ' also show in InDSet.
            ResultDTable = InDSet.Tables(0)
            Dim iRowCount As Integer = ResultDTable.Rows.Count
            Dim iRow As Integer
            For iRow = 0 To iRowCount - 1

                count_OSNOVICA += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDTable.Rows(iRow).Item("pr_osnovica"))
                count_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDTable.Rows(iRow).Item("pr_pdv"))
                count_UKUPNO += mod_convert_data_DB_To_APP_Get_DOUBLE(ResultDTable.Rows(iRow).Item("pr_ukupno"))

            Next

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("220102" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
