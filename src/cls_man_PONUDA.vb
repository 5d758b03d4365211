''' <summary>
''' Holds one offer's header fields, its item table and its totals, plus a list holder that sums
''' totals over a view of offers. The item constructor builds an empty item table and keeps its
''' default view, so both fields refer to the same rows from the start. Whether the offer counts as
''' in the tax system depends only on the rounded Tot_PDV. The list recalculation needs Ponude_DView
''' to be set first, then clears the sums, adds three columns per visible row and derives the base
''' amount by subtraction.
''' </summary>
Public Class cls_man_PONUDA_Item
    Public ID As Integer = -1
    Public Broj As Integer = 0
    Public Nadnevak As DateTime = Now
    Public Djelatnik_ID As Integer = -1
    Public Djelatnik_Name As String = ""
    Public Tvrtka_ID As Integer = -1
    Public Tvrtka_Name As String = ""
    Public Tvrtka_Address_Name As String = ""
    Public Tvrtka_Address_Number As String = ""
    Public Tvrtka_Mjesto_Name As String = ""
    Public Tvrtka_Mjesto_PostanskiBroj As String = ""
    Public Tvrtka_Drzava As String = ""
    Public Tvrtka_OIB As String = ""
    Public Tvrtka_Porezni_broj As String = ""
    Public Narucitelj_ID As Integer = -1
    Public Narucitelj_Name As String = ""
    Public Napomena As String = ""
    Public Status As Boolean = False
    'ulazi i izlazi
    Public Stavke_Ponuda_DTable As DataTable
    Public Stavke_Ponuda_DView As DataView
    'vrijednosti
    Public Tot_Osnovica As Double = 0.0
    Public Tot_PovNak As Double = 0.0
    Public Tot_PDV As Double = 0.0
    Public Tot_Ukupno As Double = 0.0
    Public Tot_Bez_Popusta As Double = 0.0
    Public Popust As Double = 0.0


    Public Sub New()
        Stavke_Ponuda_DTable = mod_datatables_empty_Get_PONUDA_STAVKE()
        ' DefaultView follows the table's rows, so sorts and filters on the view apply to the same
        ' data.
        Stavke_Ponuda_DView = Stavke_Ponuda_DTable.DefaultView
    End Sub
    Public Function Is_Ponuda_U_SUSTAVU_PDV() As Boolean
        ' After rounding to two places, a residue such as 0.001 counts as zero and returns False.
        If mod_public_ROUND_DOUBLE(Tot_PDV, 2) = 0.0 Then
            Return False
        End If
        Return True
    End Function
End Class

Public Class cls_man_PONUDA_List
    Public QueryObj As cls_preg_Racuni_POSEBNA_Query
    Public Ponude_DView As DataView
    Public Ponude_DTable As DataTable

    'Izlazi
    Public Total_Osnovica As Double
    Public Total_Pov_Nak As Double
    Public Total_PDV As Double
    Public Total_Ukupno As Double

    'Parametri sort-a
    Public SortBy_Index As Integer
    Public SortBy_Description As String
    'Funkcija koja se poziva
    Public Sub Recalculate_Total_Values()
        Try
            Dim i As Integer
            Dim max_i As Integer

            ' The view's Count is used, so only rows passing its current filter are summed.
            max_i = Ponude_DView.Count

            Total_Pov_Nak = 0.0
            Total_PDV = 0.0
            Total_Ukupno = 0.0

            For i = 0 To max_i - 1
                Total_Pov_Nak += mod_convert_data_DB_To_APP_Get_DOUBLE(Ponude_DView.Item(i)("count_pov_nak"))
                Total_PDV += mod_convert_data_DB_To_APP_Get_DOUBLE(Ponude_DView.Item(i)("count_pdv"))
                Total_Ukupno += mod_convert_data_DB_To_APP_Get_DOUBLE(Ponude_DView.Item(i)("count_ukupno"))
            Next

            ' Worked example: Ukupno 125, PDV 25 and PovNak 0 give Osnovica 100.
            Total_Osnovica = Total_Ukupno - Total_PDV - Total_Pov_Nak
        Catch ex As Exception
            ' On any failure, such as an unset view or a missing column, the error is logged and
            ' the totals are left partly summed.
            mod_log_ErrorFileWrite("30064423" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
