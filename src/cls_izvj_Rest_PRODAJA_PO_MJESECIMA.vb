''' <summary>
''' Builds a twelve-row monthly sales summary for one year from a raw table keyed by month number.
''' The constructor does all the work: for each month 1 to 12 it looks up the matching raw row,
''' derives OSNOVICA as TOTAL minus PDV, and adds a labelled row to Result_DTable. The yearly TOTAL
''' is summed along the way, and Result_DView exposes the finished table.
''' </summary>
Public Class cls_izvj_Rest_PRODAJA_PO_MJESECIMA


    Public SelYear As Integer


    Public Raw_DTable As DataTable
    Public Result_DTable As DataTable
    Public Result_DView As DataView

    Public TOTAL As Double


    Public Sub New(ByVal in_DTable As DataTable, ByVal InYear As Integer)

        Raw_DTable = in_DTable


        SelYear = InYear


        Result_DTable = New DataTable

        Result_DTable.Columns.Add("rz_mjesec", Type.GetType("System.String"))
        Result_DTable.Columns.Add("BR_RACUNA", Type.GetType("System.Int32"))
        Result_DTable.Columns.Add("OSNOVICA", Type.GetType("System.Double"))
        Result_DTable.Columns.Add("PDV", Type.GetType("System.Double"))
        Result_DTable.Columns.Add("TOTAL", Type.GetType("System.Double"))

        TOTAL = 0

        For i As Integer = 1 To 12

            Dim row As DataRow = GetRowBy_Month(i)

            If row Is Nothing Then

                ' A month missing from the raw data still gets a zero row, so the result always
                ' has twelve rows in month order.
                Result_DTable.Rows.Add(i.ToString & "/" & SelYear,
                                       0, 0, 0, 0)

            Else

                Dim x_total As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row("TOTAL"))
                Dim x_pdv As Double = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(row("PDV"))

                ' OSNOVICA is derived rather than read, so a TOTAL of 125 with PDV 25 gives 100.
                Dim x_osnovica As Double = x_total - x_pdv

                Result_DTable.Rows.Add(i.ToString & "/" & SelYear,
                                       row("BR_RACUNA"), x_osnovica, x_pdv, x_total)

                TOTAL += x_total

            End If

        Next


        Result_DView = Result_DTable.DefaultView

    End Sub

    ''' <summary>
    ''' Returns the first raw row whose MJESEC equals the month, or Nothing if there is none; later
    ''' rows for the same month are ignored.
    ''' </summary>
    Private Function GetRowBy_Month(ByVal in_month As Integer) As DataRow
        Dim i As Integer

        For i = 0 To Raw_DTable.Rows.Count - 1

            Dim x_mjesec As Integer = mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(Raw_DTable.Rows(i)("MJESEC"))

            If x_mjesec = in_month Then

                Return Raw_DTable.Rows.Item(i)

            End If

        Next

        Return Nothing

    End Function

End Class
