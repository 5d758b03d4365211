' The shared input dialogs: what a caller gets back for what the user enters.
Public Class DialogsTests

    <Fact>
    Public Sub Number_pad_returns_the_typed_number_and_refuses_text_that_is_no_number()
        Dim pad As New frm_Input_NUMBER_Touch
        ' A start value of −1 leaves the box empty.
        pad.SetData(-1, "Količina", False)
        Assert.Equal("", pad.text_keyboard.Text)

        ' The comma is the decimal separator here, so "12,5" is accepted as 12.5.
        pad.text_keyboard.Text = "12,5"
        pad.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, pad.DialogResult)
        Assert.Equal(12.5, pad.keyboard_Value)

        ' a lone comma, or a minus where none is allowed, keeps the pad open
        For Each badText In {",", "-3"}
            ' False forbids a negative number, so "-3" must be refused. DialogResult is reset each
            ' round so an OK from an earlier step cannot hide a refusal.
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
        ' An empty box gives the empty text and the number −1.0.
        Assert.Equal(-1.0, pad.keyboard_Value)
    End Sub

    <Fact>
    Public Sub PC_number_input_shows_the_decimal_comma_and_takes_only_numbers_of_its_kind()
        Dim priceForm As New frm_Input_NUMBER("Cijena", 1234.5, Enum_InsertNumber.NR_DOUBLE)
        ' 1234.5 is shown with the decimal comma and no group separator.
        Assert.Equal("1234,5", priceForm.txt_value.Text)

        Dim countForm As New frm_Input_NUMBER("Broj", 7, Enum_InsertNumber.NR_INTEGER)
        ' The integer form must refuse a decimal comma, a lone minus, and 3000000000, which is
        ' above the Int32 maximum of 2147483647.
        For Each badText In {"1,5", "3000000000", "-"}
            countForm.DialogResult = DialogResult.None
            countForm.txt_value.Text = badText
            countForm.StartOption_NASTAVAK()
            Assert.Equal(DialogResult.None, countForm.DialogResult)
        Next
        countForm.txt_value.Text = "-42"
        countForm.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, countForm.DialogResult)
        ' An accepted integer is still reported in the Double field newValue.
        Assert.Equal(-42.0, countForm.newValue)
    End Sub

    <Fact>
    Public Sub Period_with_time_returns_both_moments_and_resets_an_impossible_hour()
        Dim periodForm As New frm_Pub_SELECT_PERIOD_WITH_TIME("Lista računa")
        periodForm.UltraCalCombo_Datum_START.Value = New Date(2024, 3, 1)
        periodForm.UltraCalCombo_Datum_END.Value = New Date(2024, 3, 31)
        periodForm.txt_hour_start.Text = "7"
        ' An end hour of 25 is impossible and is reset to 0. The end then falls on the last second
        ' of hour 0 of the end date, 00:59:59, while the start hour 7 gives 07:00:00.
        periodForm.txt_hour_end.Text = "25"
        periodForm.StartOption_NASTAVAK()
        Assert.Equal(DialogResult.OK, periodForm.DialogResult)
        Assert.Equal(New Date(2024, 3, 1, 7, 0, 0), periodForm.var_SelectedDay_Start)
        Assert.Equal(New Date(2024, 3, 31, 0, 59, 59), periodForm.var_SelectedDay_End)
    End Sub

    ''' <summary>A mouse click on a button (keys that take no focus are clicked all the same).</summary>
    Private Shared Sub Click(f As Form, name As String)
        Dim b = f.Controls.Find(name, True)(0)
        ' OnClick is protected, so reflection calls it. This raises Click even on keys that cannot
        ' take focus. Find searches nested controls, and the first match is used.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the keys of a touch keyboard (by their captions) and then a button of the window.</summary>
    Private Shared Sub Tap(f As Form, keys As IEnumerable(Of String), Optional button As String = "UltraButton_OK")
        Dim pad = f.Controls.Find("Panel_Keys", True)(0)
        For Each k In keys
            ' Each key is looked up by its caption among Panel_Keys' own controls. First throws if
            ' no caption matches.
            Click(f, pad.Controls.Cast(Of Control).First(Function(b) b.Text = k).Name)
        Next
        ' An empty button name taps the keys only and clicks no button.
        If button <> "" Then Click(f, button)
    End Sub

    ''' <summary>Runs a caller of a dialog; each time the dialog opens, the next step answers it as the user does.</summary>
    Private Shared Function Through(Of T)(caller As Func(Of T), ParamArray steps As Action(Of Form)()) As T
        ' Dialogs are built from the shared skin, so it is set before the caller runs.
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        Dim queue As New Queue(Of Action(Of Form))(steps)
        Dim seen As New HashSet(Of Form)
        Using OnDialogs(Sub(f)
                            ' The seen set stops a form that is reported again from using up a
                            ' second step. Once the queue is empty, further forms are left alone.
                            If seen.Contains(f) OrElse queue.Count = 0 Then Return
                            seen.Add(f)
                            queue.Dequeue()(f)
                        End Sub)
            Dim result = caller()
            ' Every step must have been used, so a dialog that never opened fails the test.
            Assert.Empty(queue)
            Return result
        End Using
    End Function

    <Fact>
    Public Sub A_number_tapped_on_the_touch_pad_reaches_the_caller_and_a_lone_comma_is_refused()
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH}
        ' The result 12.5 keeps nothing of the caller's 3, because C is tapped before the digits.
        Assert.Equal(12.5, Through(Function() mod_Input_INSERT_DOUBLE(3, "Količina", False), Sub(f) Tap(f, {"C", "1", "2", ",", "5"})))
        Dim refused As Boolean
        Assert.Equal(var_Enum_KEYBOARD_NR_CANCELED, Through(Function() mod_Input_INSERT_DOUBLE(-1, "Popust", False),
                                                           Sub(f)
                                                               Tap(f, {","})
                                                               ' The check is made between the taps: after OK with
                                                               ' a lone comma, the pad must still be open with no
                                                               ' result. Cancel then makes the caller return
                                                               ' var_Enum_KEYBOARD_NR_CANCELED.
                                                               refused = f.Visible AndAlso f.DialogResult = DialogResult.None
                                                               Tap(f, {}, "UltraButton_Cancel")
                                                           End Sub))
        Assert.True(refused)
        ' the minus key works only where the caller allows a negative number
        Assert.Equal(-4.0, Through(Function() mod_Input_INSERT_DOUBLE(4, "Iznos", True), Sub(f) Tap(f, {"-"})))
        Assert.Equal(4.0, Through(Function() mod_Input_INSERT_DOUBLE(4, "Iznos", False), Sub(f) Tap(f, {"-"})))
    End Sub

    <Fact>
    Public Sub Text_typed_on_the_PC_or_tapped_on_the_touch_keyboard_reaches_the_caller_and_cancel_is_reported()
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
        Assert.Equal("17/3", Through(Function() mod_Input_INSERT_TEXT("", 50, "Broj paragon računa"),
                                     Sub(f)
                                         ' On the PC form the text is set straight into txt_value
                                         ' and then confirmed with OK.
                                         f.Controls.Find("txt_value", True)(0).Text = "17/3"
                                         Click(f, "UltraButton_OK")
                                     End Sub))
        varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH
        ' The caller's "Stol" stays in the box, and RAZMAK then 4 give "Stol 4".
        Assert.Equal("Stol 4", Through(Function() mod_Input_INSERT_TEXT("Stol", 20, "Napomena"), Sub(f) Tap(f, {"RAZMAK", "4"})))
        ' Cancel returns str_SYS_KEYBOARD_CANCELED whatever was tapped before it.
        Assert.Equal(str_SYS_KEYBOARD_CANCELED, Through(Function() mod_Input_INSERT_TEXT("Stol", 20, "Napomena"), Sub(f) Tap(f, {"X"}, "UltraButton_Cancel")))
    End Sub

    <Fact>
    Public Sub Yes_or_no_answer_reaches_the_caller()
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
        Assert.Equal(str_D, Through(Function() mod_Input_INSERT_BOOLEAN("Obrisati?"), Sub(f) Click(f, "UltraButton_DA")))
        Assert.Equal(str_N, Through(Function() mod_Input_INSERT_BOOLEAN("Obrisati?"), Sub(f) Click(f, "UltraButton_NE")))
    End Sub

    <Fact>
    Public Sub A_timed_message_closes_by_itself_and_a_question_returns_the_choice()
        ObjSkin_FORMS = mod_skin_colors_GetSkin_Forms(1)
        varConfig_LICENCE_WORK = New cls_settings_licence With {.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC}
        ' the cashier closes an empty bill: the refusal is shown and goes away without a key
        Dim shown As String = Nothing
        Dim watch = Stopwatch.StartNew()
        ' Only the first dialog's lbl_message text is recorded. No step clicks anything, so the
        ' message must close on its own.
        Using OnDialogs(Sub(f) If shown Is Nothing Then shown = f.Controls.Find("lbl_message", True)(0).Text)
            Assert.Null(mod_Zakljucak_StartOption_ZAKLJUCAK_RACUNA(New cls_main_RACUN, New cls_main_RACUN_Info))
        End Using
        Assert.Equal(str_UC_Djelatnik_MsgBox_NoArticles, shown)
        ' The message must stay open at least 2 seconds and close within 10.
        Assert.InRange(watch.Elapsed.TotalSeconds, 2, 10)
        ' a question: Odustani is a no
        Dim question As New frm_Pub_MESSAGEBOX(str_DA_LI_ZELITE_OTVORITI_DATOTEKU, Enum_MessageBox.MSG_QUESTION)
        Using OnDialogs(Sub(f) Click(f, "UltraButton_Cancel"))
            Assert.Equal(DialogResult.Cancel, question.ShowDialog())
        End Using
        Using OnDialogs(Sub(f) Click(f, "UltraButton_OK"))
            Assert.Equal(DialogResult.OK, question.ShowDialog())
        End Using
    End Sub

End Class
