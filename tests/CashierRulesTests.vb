' Rules the cashier's closing of a receipt rests on.
Public Class CashierRulesTests

    <Fact>
    Public Sub Closing_is_blocked_only_past_the_hour_limit_of_the_oldest_unsigned_document()
        Dim info As New cls_fis_NEPOTPISANI_RACUNI_INFO
        ' The test writes the shared CurObj_NepotpisaniRacuni_Info that the description function
        ' reads, so the Finally block clears it again; otherwise a later test would start with
        ' this object still in place.
        CurObj_NepotpisaniRacuni_Info = info
        Try
            ' the oldest counted category decides; an empty category's age is ignored
            info.Nepotpisani_Racuni_COUNT = 1 : info.Nepotpisani_Racuni_TOP_Sati_Razlika = 30
            ' Worked case: the counts are 1, 2 and 0, so only the ages 30 and 46 count and the 60
            ' is skipped. The oldest counted age is 46, and the test expects no text for it, so 46
            ' hours is still within the limit.
            info.Nepotpisane_Napojnice_COUNT = 2 : info.Nepotpisane_Napojnice_TOP_Sati_Razlika = 46
            info.Nepotpisani_ERacuni_COUNT = 0 : info.Nepotpisani_ERacuni_TOP_Sati_Razlika = 60
            Assert.Equal("", FiskInfo_Get_BrojSatiNefiskaliziranihRacuna_Description())

            ' Raising the oldest counted age by one hour, to 47, must produce the warning, so the
            ' limit lies between 46 and 47 hours.
            info.Nepotpisane_Napojnice_TOP_Sati_Razlika = 47
            Assert.Contains("naknadne fiskalizacije", FiskInfo_Get_BrojSatiNefiskaliziranihRacuna_Description())

            ' With no info object at all, the description is expected to be empty rather than an
            ' error.
            CurObj_NepotpisaniRacuni_Info = Nothing
            Assert.Equal("", FiskInfo_Get_BrojSatiNefiskaliziranihRacuna_Description())
        Finally
            CurObj_NepotpisaniRacuni_Info = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub Barcode_scanner_passes_only_codes_of_the_minimum_length()
        ' A 4-character code must be dropped and a 7-character one passed, so this scanner's
        ' minimum length lies between 5 and 7.
        Dim scanner As New cls_rest_BARCODE_PS2(50, 3)
        Dim got As New List(Of String)
        AddHandler scanner.CodeRecieved, Sub(code) got.Add(code)

        ' Characters arrive one at a time and EnterReceived ends a code; CodeRecieved must fire
        ' once, only for the second code.
        For Each c In "1234" : scanner.NewCharReceived(c) : Next
        scanner.EnterReceived()
        For Each c In "3850001" : scanner.NewCharReceived(c) : Next
        scanner.EnterReceived()

        Assert.Equal({"3850001"}, got.ToArray())
    End Sub

    <Fact>
    Public Sub Rounding_gap_of_the_taxed_base_goes_to_a_taxed_line_not_to_a_larger_pass_through_line()
        Dim r As New cls_main_RACUN
        Dim t As New DataTable
        t.Columns.Add("gpdv_type", GetType(Integer)) : t.Columns.Add("rs_kolicina", GetType(Double))
        t.Columns.Add("rs_cijena_VPC", GetType(Double)) : t.Columns.Add("rs_iznos_VPC", GetType(Double))
        ' The type 1 line (taxed, 9.60) is smaller than the type 4 line (pass-through, 20.00).
        t.Rows.Add(1, 1.0, 9.6, 9.6)
        t.Rows.Add(4, 1.0, 20.0, 20.0)
        r.StavkeRacunaDTable_Fisk2 = t
        ' The taxed base is 9.61, so the gap is 0.01. The test expects it added to the 9.60 line,
        ' giving 9.61, while the larger 20.00 line stays unchanged.
        r.Total_Osnovica = 9.61

        r.Recalculate_STAVKE_FOR_FISKALIZACIJA_2_CHECK()

        Assert.Equal(9.61, CDbl(t.Rows(0)("rs_iznos_VPC")))
        Assert.Equal(20.0, CDbl(t.Rows(1)("rs_iznos_VPC")))
    End Sub

End Class
