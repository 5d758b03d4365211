' Recomputes and shows the header and item totals for the current object, and handles sorting,
' captions and checks on its item list in `ArtikliList_DView`. `Current_Obj` holds the shared
' state. Its amounts, sort index and description are written and read across these methods.
' `Redisplay_PrimkaHeader` writes `lbl_netto`, `lbl_pdv` and `lbl_ukupno`, and
' `RecalculateAndRedisplay_Count_Data` parses those same labels back as its header amounts, so the
' header must be displayed before totals are recounted. `Apply_GridListSort` sets
' `SortBy_Description`, which `Redisplay_GridHeader` puts into the grid caption, so sorting comes
' first. Each method catches its own exceptions and logs them with a distinct numeric code.
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_Skladiste_PRIMKA_Item
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"


#End Region

    'COUNT PRIMKA DATA'
    Public Sub RecalculateAndRedisplay_Count_Data()
        ' Header amounts come from the label texts, not from `Current_Obj`, so they hold whatever
        ' was last displayed, and the "####,##0.00" text must convert back through
        ' `mod_convert_data_STRING_To_DOUBLE`.
        Try
            'Izracunaj podatke//
            Current_Obj.Iznos_Netto = mod_convert_data_STRING_To_DOUBLE(lbl_netto.Text)
            Current_Obj.Iznos_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_pdv.Text)
            Current_Obj.Iznos_Total = mod_convert_data_STRING_To_DOUBLE(lbl_ukupno.Text)
            ' Every accumulator is reset before the loop, so calling this again does not add to
            ' earlier totals; with an empty view all sums stay 0.
            Current_Obj.Iznos_Count_Netto = 0
            Current_Obj.Iznos_Count_PDV = 0
            Current_Obj.Iznos_Count_Total = 0
            Current_Obj.Iznos_Zaduzenje_PovNaknada = 0
            Current_Obj.Iznos_Zaduzenje_Netto = 0
            Current_Obj.Iznos_Zaduzenje_PDV = 0
            Current_Obj.Iznos_Zaduzenje_Total = 0
            Current_Obj.Iznos_MARZA = 0

            Dim i As Integer
            Dim I_Count As Integer = Current_Obj.ArtikliList_DView.Count

            For i = 0 To I_Count - 1
                ' Each running sum is rounded to 2 decimals after every addition, so the sums stay
                ' at whole cents; for example 12.50 plus 3.75 gives 16.25.
                Current_Obj.Iznos_Count_Netto = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Count_Netto + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_tot_osnovica")), 2)
                Current_Obj.Iznos_Count_PDV = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Count_PDV + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_tot_pdv")), 2)
                Current_Obj.Iznos_Count_Total = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Count_Total + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_tot_ukupno")), 2)

                Current_Obj.Iznos_Zaduzenje_PovNaknada = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_PovNaknada + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_tot_pov_naknada")), 2)
                Current_Obj.Iznos_Zaduzenje_Netto = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_Netto + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_zaduzenje_vpc")), 2)
                Current_Obj.Iznos_Zaduzenje_PDV = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_PDV + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_zaduzenje_pdv")), 2)
                Current_Obj.Iznos_Zaduzenje_Total = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Zaduzenje_Total + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_zaduzenje_mpc")), 2)

                Current_Obj.Iznos_MARZA = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_MARZA + mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_calc_marza_ukupno")), 2)
            Next

            ' Offset is the header amount minus the summed item amount; for example a header netto
            ' of 100.00 with items totalling 98.50 gives 1.50, shown in brackets. A negative
            ' offset means the items exceed the header.
            Current_Obj.Iznos_Offset_Netto = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Netto - Current_Obj.Iznos_Count_Netto, 2)
            Current_Obj.Iznos_Offset_PDV = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_PDV - Current_Obj.Iznos_Count_PDV, 2)
            Current_Obj.Iznos_Offset_Total = mod_public_ROUND_DOUBLE(Current_Obj.Iznos_Total - Current_Obj.Iznos_Count_Total, 2)


            'Prikazi podatke//
            lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
            lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
            lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")

            lbl_Count_NETTO.Text = Current_Obj.Iznos_Count_Netto.ToString("####,##0.00")
            lbl_Count_PDV.Text = Current_Obj.Iznos_Count_PDV.ToString("####,##0.00")
            lbl_Count_TOTAL.Text = Current_Obj.Iznos_Count_Total.ToString("####,##0.00")

            lbl_Count_Offset_NETTO.Text = "(" & Current_Obj.Iznos_Offset_Netto.ToString("####,##0.00") & ")"
            lbl_Count_Offset_PDV.Text = "(" & Current_Obj.Iznos_Offset_PDV.ToString("####,##0.00") & ")"
            lbl_Count_Offset_TOTAL.Text = "(" & Current_Obj.Iznos_Offset_Total.ToString("####,##0.00") & ")"
            lbl_Count_MARZA.Text = Current_Obj.Iznos_MARZA.ToString("####,##0.00")

            ' An offset label is shown only when header and items disagree; because the difference
            ' is rounded to 2 decimals, equal amounts give exactly 0 and the label hides.
            If Current_Obj.Iznos_Offset_Netto = 0 Then
                lbl_Count_Offset_NETTO.Visible = False
            Else
                lbl_Count_Offset_NETTO.Visible = True
            End If

            If Current_Obj.Iznos_Offset_PDV = 0 Then
                lbl_Count_Offset_PDV.Visible = False
            Else
                lbl_Count_Offset_PDV.Visible = True
            End If

            If Current_Obj.Iznos_Offset_Total = 0 Then
                lbl_Count_Offset_TOTAL.Visible = False
            Else
                lbl_Count_Offset_TOTAL.Visible = True
            End If

            lbl_Count_Pov_Naknada.Text = Current_Obj.Iznos_Zaduzenje_PovNaknada.ToString("####,##0.00")
            lbl_count_zaduzenje_VPC.Text = Current_Obj.Iznos_Zaduzenje_Netto.ToString("####,##0.00")
            lbl_count_zaduzenje_PDV.Text = Current_Obj.Iznos_Zaduzenje_PDV.ToString("####,##0.00")
            lbl_count_zaduzenje_MPC.Text = Current_Obj.Iznos_Zaduzenje_Total.ToString("####,##0.00")

        Catch ex As Exception
            ' On any error the count labels are set to zero and the offsets hidden. The header
            ' labels and the `Pov_Naknada` and `zaduzenje` labels keep their previous text.
            mod_log_ErrorFileWrite("85201007" & vbNewLine & ex.ToString)
            lbl_Count_MARZA.Text = "0,00"
            lbl_Count_NETTO.Text = "0,00"
            lbl_Count_PDV.Text = "0,00"
            lbl_Count_TOTAL.Text = "0,00"
            lbl_Count_Offset_NETTO.Text = "(0,00)"
            lbl_Count_Offset_PDV.Text = "(0,00)"
            lbl_Count_Offset_TOTAL.Text = "(0,00)"

            lbl_Count_Offset_NETTO.Visible = False
            lbl_Count_Offset_PDV.Visible = False
            lbl_Count_Offset_TOTAL.Visible = False
        End Try
    End Sub

#Region "ITEMS"
    ''' <summary>
    ''' Returns one more than the largest `ps_id_pk` in the grid rows; ids 3, 7 and 5 give 8, and an
    ''' empty grid gives 1. The maximum starts at 0, so negative ids never raise it.
    ''' </summary>
    Public Function GetNextFree_ID() As Integer
        Dim ROWS As UltraGridRow
        Dim ReturnValue As Integer = 0 'Return value'
        Dim TemptID As Integer = 0
        For Each ROWS In UltraGrid_Main.Rows
            TemptID = mod_convert_data_DB_To_APP_Get_INTEGER(ROWS.Cells("ps_id_pk").Value)
            If ReturnValue < TemptID Then
                ReturnValue = TemptID
            End If
        Next
        ReturnValue = ReturnValue + 1
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Each row pairs an index 0 to 6 with display text. The indexes match the `Case` values in
    ''' `Apply_GridListSort`, so a new entry needs a matching case there.
    ''' </summary>
    Public Function CreateSortByList() As DataTable
        Dim DTable As New DataTable
        DTable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        DTable.Columns.Add("SortByName", Type.GetType("System.String"))
        DTable.Rows.Add(New Object() {0, str_SortBy_VRIJEME_UNOSA})
        DTable.Rows.Add(New Object() {1, str_SortBy_NAZIV_ARTIKLA})
        DTable.Rows.Add(New Object() {2, str_SortBy_GRUPA})
        DTable.Rows.Add(New Object() {3, str_SortBy_NABAVNA_CIJENA})
        DTable.Rows.Add(New Object() {4, str_SortBy_KOLICINA})
        DTable.Rows.Add(New Object() {5, str_SortBy_IZNOS_NABAVE})
        DTable.Rows.Add(New Object() {6, str_SortBy_IZNOS_ZADUZENJA})
        Return DTable
    End Function

    ''' <summary>
    ''' Sets the `DataView` sort column and the description text from `SortBy_Index`; an index
    ''' outside 0 to 6 leaves both as they were.
    ''' </summary>
    Public Sub Apply_GridListSort()
        Try
            'Apply row sorting//
            Select Case Current_Obj.SortBy_Index
                Case 0
                    Current_Obj.ArtikliList_DView.Sort = "ps_id_pk"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME_UNOSA
                Case 1
                    Current_Obj.ArtikliList_DView.Sort = "ar_naziv"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA
                Case 2
                    Current_Obj.ArtikliList_DView.Sort = "ga_name"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA
                Case 3
                    Current_Obj.ArtikliList_DView.Sort = "ps_ar_cijena_vpc"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NABAVNA_CIJENA
                Case 4
                    Current_Obj.ArtikliList_DView.Sort = "ps_ar_kolicina"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA
                Case 5
                    Current_Obj.ArtikliList_DView.Sort = "ps_tot_ukupno"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS_NABAVE
                Case 6
                    Current_Obj.ArtikliList_DView.Sort = "ps_zaduzenje_mpc"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS_ZADUZENJA


            End Select
            'Put the current row IN/OUT the view//
            If UltraGrid_Main.ActiveRow IsNot Nothing Then UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
        Catch ex As Exception
            mod_log_ErrorFileWrite("8522110029" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Redisplay_GridHeader()
        Try
            ' Caption shows the grid row count and, on a new line, the description set by
            ' `Apply_GridListSort`, so it is stale if called before sorting.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & UltraGrid_Main.Rows.Count & vbNewLine & Current_Obj.SortBy_Description
        Catch ex As Exception
            mod_log_ErrorFileWrite("8523110029" & vbNewLine & ex.ToString)
        End Try
    End Sub


#End Region

#Region "FORM"
    Public Sub UpdateAndRedisplay_PrimkaHeader()
        Try
            Dim Actual_Obj As cls_sklad_PRIMKA_Item = GetActualPrimkaObjectForDataBase()

            'Redisplay primka//
            Redisplay_PrimkaHeader()
        Catch ex As Exception
            mod_log_ErrorFileWrite("85201008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Redisplay_PrimkaHeader()
        Try
            lbl_sys_broj.Text = Current_Obj.RedniBrojUSistemu
            lbl_broj.Text = Current_Obj.Broj
            ' Boolean status is shown as `str_DA` when True and `str_NE` when False.
            If Current_Obj.Status Then
                lbl_status.Text = str_DA
            Else
                lbl_status.Text = str_NE
            End If

            lbl_dobavljac.Text = Current_Obj.Dobavljac.Naziv
            lbl_dobavljac_id.Text = Current_Obj.Dobavljac.ID

            ' Year 1 is the default `DateTime` value, taken here as no date set and shown as an
            ' empty label; the same test is used for the booking and due dates.
            If Current_Obj.Time.Year = 1 Then
                lbl_datum.Text = ""
            Else
                lbl_datum.Text = Current_Obj.Time.ToString("dd.MM.yyyy")
            End If

            If Current_Obj.Time_Knjizenja.Year = 1 Then
                lbl_datumKnjizenja.Text = ""
            Else
                ' Booking time is the only date shown with hours and minutes.
                lbl_datumKnjizenja.Text = Current_Obj.Time_Knjizenja.ToString("dd.MM.yyyy HH:mm")
            End If

            If Current_Obj.Time_Dospijece.Year = 1 Then
                lbl_datumDospijeca.Text = ""
            Else
                lbl_datumDospijeca.Text = Current_Obj.Time_Dospijece.ToString("dd.MM.yyyy")
            End If

            lbl_napomena.Text = Current_Obj.Napomena

            ' These three labels are later parsed back by `RecalculateAndRedisplay_Count_Data` as
            ' the header amounts.
            lbl_netto.Text = Current_Obj.Iznos_Netto.ToString("####,##0.00")
            lbl_pdv.Text = Current_Obj.Iznos_PDV.ToString("####,##0.00")
            lbl_ukupno.Text = Current_Obj.Iznos_Total.ToString("####,##0.00")

        Catch ex As Exception
            mod_log_ErrorFileWrite("85201009" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "HELPERS"
    ''' <summary>
    ''' Compares every item with each later item and returns True at the first pair with the same
    ''' `ps_ar_id_fk` but different `ps_calc_mpc`; rows (5, 9.99) and (5, 10.49) give True, while
    ''' equal prices keep the scan going. The cost grows with the square of the row count.
    ''' </summary>
    Public Function Artikal_Sa_Dvije_MPC_Exists() As Boolean
        Try
            Dim i As Integer
            Dim j As Integer
            Dim I_Count As Integer = Current_Obj.ArtikliList_DView.Count
            Dim temp_int As Integer
            Dim temp_dbl As Double
            Dim temp_int_SCAN As Integer
            Dim temp_dbl_SCAN As Double

            For i = 0 To I_Count - 1
                temp_int = mod_convert_data_DB_To_APP_Get_INTEGER(Current_Obj.ArtikliList_DView(i).Item("ps_ar_id_fk"))
                temp_dbl = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(i).Item("ps_calc_mpc"))

                For j = i + 1 To I_Count - 1
                    temp_int_SCAN = mod_convert_data_DB_To_APP_Get_INTEGER(Current_Obj.ArtikliList_DView(j).Item("ps_ar_id_fk"))
                    temp_dbl_SCAN = mod_convert_data_DB_To_APP_Get_DOUBLE(Current_Obj.ArtikliList_DView(j).Item("ps_calc_mpc"))


                    ' `And` evaluates both operands; prices are compared as exact doubles after
                    ' conversion.
                    If temp_int = temp_int_SCAN And temp_dbl <> temp_dbl_SCAN Then
                        Return True
                    End If
                Next
            Next
            Return False
        Catch ex As Exception
            ' After logging, the function ends without a `Return`, so in VB it yields the default
            ' value False.
            mod_log_ErrorFileWrite("85206489" & vbNewLine & ex.ToString)
        End Try
    End Function


#End Region
End Class
