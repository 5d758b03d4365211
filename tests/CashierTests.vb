' The cashier's closing of a bill (mod_ZAKLJUCAK), the article picker and the change calculator.

Public Class CashierTests

    ''' <summary>
    ''' Sets the shared skin and a PC licence, which the tests that show forms or close a bill call
    ''' first.
    ''' </summary>
    Private Shared Sub PcLayout()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
    End Sub

    <Fact>
    Public Sub A_bill_without_lines_is_not_closed()
        PcLayout()
        ' The payment is fully set, so the empty bill is the only reason for the Nothing result.
        Dim info As New cls_main_RACUN_Info With {.Predefined_Placanje_ID = 1, .Predefined_Placanje_Name = "Gotovina", .Predefined_Placanje_Category_ID = 2}
        Assert.Null(mod_Zakljucak_StartOption_ZAKLJUCAK_RACUNA(New cls_main_RACUN, info))
    End Sub

    <Fact>
    Public Sub Change_is_the_money_received_less_the_bill_to_the_cent()
        ' 20 − 12.30 gives 7.70. 10 − 10.01 gives −0.01, so a shortfall comes back negative and is
        ' not cut to zero.
        Assert.Equal(7.7, mod_Zakljucak_Get_OSTATAK(12.3, 20))
        Assert.Equal(-0.01, mod_Zakljucak_Get_OSTATAK(10.01, 10))
    End Sub

    <Fact>
    Public Sub Article_picker_searches_name_code_and_barcode_literally_and_leaves_the_working_table_unfiltered()
        PcLayout()
        Dim tbl As New DataTable
        For Each col In {"ar_sifra", "ar_naziv", "ar_barcode", "ar_jmj"}
            tbl.Columns.Add(col, GetType(String))
        Next
        tbl.Columns.Add("ar_cijena_mpc_1", GetType(Double))
        tbl.Rows.Add("A1", "Kava 50%", "3850001", "kom", 1.5)
        tbl.Rows.Add("B2", "Kavana sok", "3850002", "kom", 2.0)
        tbl.Rows.Add("C3", "Voda", "3859999", "kom", 1.0)

        Dim picker As New frm_Djelatnik_LISTA_ARTIKLI
        picker.Display_GUI()
        picker.SetData(tbl)

        ' "kav" must match "Kava 50%" and "Kavana sok" regardless of case, giving 2 rows.
        picker.Grid_START_SEARCH_MAIN("kav")
        Assert.Equal(2, picker.Var_Current_DView.Count)
        ' "3859" appears only in the barcode 3859999.
        picker.Grid_START_SEARCH_MAIN("3859")
        Assert.Equal("Voda", picker.Var_Current_DView(0)("ar_naziv"))
        ' If % were a wildcard, "50%" would also match the barcodes 3850001 and 3850002, giving 3
        ' rows. The expected 1 row shows the text is matched literally.
        picker.Grid_START_SEARCH_MAIN("50%")
        Assert.Equal(1, picker.Var_Current_DView.Count)
        ' Lower-case "c3" must find the code C3.
        picker.Grid_START_SEARCH_MAIN("c3")
        Assert.Equal(1, picker.Var_Current_DView.Count)

        ' The search filters Var_Current_DView only, so the table's own DefaultView still shows
        ' all 3 rows.
        Assert.Equal(3, tbl.DefaultView.Count)
    End Sub

End Class
