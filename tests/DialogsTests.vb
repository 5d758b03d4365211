' The shared input dialogs: what a caller gets back for what the user enters.
Public Class DialogsTests

    <Fact>
    Public Sub Number_pad_returns_the_typed_number_and_refuses_text_that_is_no_number()
        Dim pad As New frm_Input_NUMBER_Touch
        pad.SetData(-1, "Količina", False)
        Assert.Equal("", pad.text_keyboard.Text)

        pad.text_keyboard.Text = "12,5"
        pad.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, pad.DialogResult)
        Assert.Equal(12.5, pad.keyboard_Value)

        ' a lone comma, or a minus where none is allowed, keeps the pad open
        For Each badText In {",", "-3"}
            pad.SetData(3, "Količina", False)
            pad.DialogResult = DialogResult.None
            pad.text_keyboard.Text = badText
            pad.StartOption_NASTAVAK()
            Assert.Equal(DialogResult.None, pad.DialogResult)
        Next

        ' an empty box is accepted and reported as empty
        pad.text_keyboard.Text = ""
        pad.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, pad.DialogResult)
        Assert.Equal("", pad.keyboard_Value_Str)
        Assert.Equal(-1.0, pad.keyboard_Value)
    End Sub

    <Fact>
    Public Sub PC_number_input_shows_the_decimal_comma_and_takes_only_numbers_of_its_kind()
        Dim priceForm As New frm_Input_NUMBER("Cijena", 1234.5, Enum_InsertNumber.NR_DOUBLE)
        Assert.Equal("1234,5", priceForm.txt_value.Text)

        Dim countForm As New frm_Input_NUMBER("Broj", 7, Enum_InsertNumber.NR_INTEGER)
        For Each badText In {"1,5", "3000000000", "-"}
            countForm.DialogResult = DialogResult.None
            countForm.txt_value.Text = badText
            countForm.StartOption_NASTAVAK()
            Assert.Equal(DialogResult.None, countForm.DialogResult)
        Next
        countForm.txt_value.Text = "-42"
        countForm.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, countForm.DialogResult)
        Assert.Equal(-42.0, countForm.newValue)
    End Sub

    <Fact>
    Public Sub Period_with_time_returns_both_moments_and_resets_an_impossible_hour()
        Dim periodForm As New frm_Pub_SELECT_PERIOD_WITH_TIME("Lista računa")
        periodForm.UltraCalCombo_Datum_START.Value = New Date(2024, 3, 1)
        periodForm.UltraCalCombo_Datum_END.Value = New Date(2024, 3, 31)
        periodForm.txt_hour_start.Text = "7"
        periodForm.txt_hour_end.Text = "25"
        periodForm.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, periodForm.DialogResult)
        Assert.Equal(New Date(2024, 3, 1, 7, 0, 0), periodForm.var_SelectedDay_Start)
        Assert.Equal(New Date(2024, 3, 31, 0, 59, 59), periodForm.var_SelectedDay_End)
    End Sub

End Class
