''' <summary>
''' Adds up amount columns across every row of PrimkeDTable into the count_ and Iznos_ fields, then
''' rounds each sum with 2 as the digits argument. Recalculate_TOTAL must run after PrimkeDTable has
''' been filled. Its fields only reflect the table as of the last call. Any failure is caught and
''' logged rather than raised, so callers cannot tell whether the totals are complete.
''' </summary>
Public Class cls_sklad_PRIMKA_List
    Public QueryObj As cls_sklad_PRIMKA_Query

    'INFO_TOTAL
    Public count_OSNOVICA As Double
    Public count_PDV As Double
    Public count_UKUPNO As Double
    Public count_STAVKE As Double

    Public SortBy_Index As Integer
    Public SortBy_Description As String

    Public PrimkeDTable As DataTable
    Public PrimkeDView As DataView

    'ISPIS ZADUZENJE RAZREDBE
    Public Iznos_Marza As Double
    Public Iznos_Zaduzenje_PovNaknada As Double
    Public Iznos_Zaduzenje_Netto As Double
    Public Iznos_Zaduzenje_PDV As Double
    Public Iznos_Zaduzenje_Total As Double

    'POREZI
    Public RekapPoreza_DTable_ZADUZENJE As DataTable
    Public RekapPoreza_DTable_NABAVA As DataTable

    ''' <summary>
    ''' All nine totals are cleared before summing, so repeated calls do not add onto earlier
    ''' results. If PrimkeDTable is Nothing, the loop throws, the error is logged, and every total
    ''' stays at zero.
    ''' </summary>
    Public Sub Recalculate_TOTAL()
        Try
            Me.count_OSNOVICA = 0
            Me.count_PDV = 0
            Me.count_UKUPNO = 0
            Me.count_STAVKE = 0

            Me.Iznos_Marza = 0
            Me.Iznos_Zaduzenje_PovNaknada = 0
            Me.Iznos_Zaduzenje_Netto = 0
            Me.Iznos_Zaduzenje_PDV = 0
            Me.Iznos_Zaduzenje_Total = 0

            Dim loopX As Integer
            For loopX = 0 To Me.PrimkeDTable.Rows.Count - 1

                ' Each cell goes through the conversion helper before being added. A missing
                ' column throws and stops the loop, leaving sums that cover only the earlier rows.
                Me.Iznos_Marza += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_ukupno_marza"))

                Me.count_OSNOVICA += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_osnovica"))
                Me.count_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_pdv"))
                Me.count_UKUPNO += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_ukupno"))
                Me.count_STAVKE += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("count_stavke"))

                Me.Iznos_Zaduzenje_PovNaknada += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_zaduzenje_pov_naknada"))
                ' The zaduzenje fields take their values from differently named columns: Netto
                ' from pr_zaduzenje_vpc and Total from pr_zaduzenje_mpc.
                Me.Iznos_Zaduzenje_Netto += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_zaduzenje_vpc"))
                Me.Iznos_Zaduzenje_PDV += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_zaduzenje_pdv"))
                Me.Iznos_Zaduzenje_Total += mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_DOUBLE(Me.PrimkeDTable.Rows(loopX).Item("pr_zaduzenje_mpc"))
            Next

            ' Rounding is applied once to each complete sum rather than to each row, so fractional
            ' parts from many rows accumulate before the single rounding step.
            Me.count_OSNOVICA = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.count_OSNOVICA, 2)
            Me.count_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.count_PDV, 2)
            Me.count_UKUPNO = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.count_UKUPNO, 2)
            Me.count_STAVKE = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.count_STAVKE, 2)

            Me.Iznos_Marza = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Iznos_Marza, 2)

            Me.Iznos_Zaduzenje_PovNaknada = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Iznos_Zaduzenje_PovNaknada, 2)
            Me.Iznos_Zaduzenje_Netto = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Iznos_Zaduzenje_Netto, 2)
            Me.Iznos_Zaduzenje_PDV = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Iznos_Zaduzenje_PDV, 2)
            Me.Iznos_Zaduzenje_Total = mod_PUBLIC_FUNCTIONS.mod_public_ROUND_DOUBLE(Me.Iznos_Zaduzenje_Total, 2)


        Catch ex As Exception
            ' The fixed number string only tags the log entry. Totals already reset or summed
            ' before the exception keep those values.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("9897546566655" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
