' Handles the bill-item actions on the employee screen: leaving the bill, the item options menu,
' item notes, item discounts, item price changes, scale quantity reads, and the configurable
' custom option button. The per-item actions check that the main grid has an active item that is
' not the add-row, and report a timed error box otherwise. Edits are written into the active grid
' row and handed to grid helpers; the discount path also commits the grid, recalculates the
' current bill totals and refreshes both the screen totals and the customer display. The options
' menu and the custom button call the same item methods, so their permission and row checks apply
' whichever way they are reached. Most methods catch errors by showing the message, moving focus
' back to the new-row cell and logging with a code fixed per method.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class UserControl_DJELATNIK_PC
  Inherits System.Windows.Forms.UserControl

  '################################################################################################
  '################################################################################################
  'FORM

  'LOKALNE VARIJABLE

  '####################################################################################
  'START - kretanje kroz opcije na stranici DJELATNIK
  Public Sub StartOptionMain_POVRATAK()
    ' The grid edit helper runs before the item count is read, so the check below looks at the
    ' bill after the grid has left edit mode.
    Try
      'snimamo TRENUTNI RACUN i vracamo se na MAIN
      '1. odredjujemo snimanje racuna
      UltraGrid_Main_EXIT_EDIT_AND_UPDATE()
      ' When open bills are enabled, a non-empty bill can be saved as an open bill, and the screen
      ' returns to main whatever the answer. An empty bill returns to main without any question.
      If varConfig_RAD_RACUNI.varConfig_OTVORENI_RACUN Then
        'OTVORENI RACUN - pita se za spremanje, PROVJERAVA se da nije prazan racun
        If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then
          '1. racun ima stavke - treba odluciti hoce li se racun spremiti ili ne .... 
          Dim frmAsk_SAVE As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_AskExitSaveBill, Enum_MessageBox.MSG_QUESTION)
          frmAsk_SAVE.ShowDialog()
          ' OK stores the current bill as an open bill. Any other result leaves without saving,
          ' but still goes to main.
          If frmAsk_SAVE.DialogResult = Windows.Forms.DialogResult.OK Then
            'snimanje
            var_Pub_OtvoreniRacuni_Obj.Insert_OTVORENI_RACUN(v_Current_RACUN)
          End If
        End If
        'sve ok - ode se na MAIN
        var_parentForm.UC_BPOS_START___M_A_I_N()
      Else
        ' racun se ne snima .... provjera da li je bilo koji unos stavaka .......
        If v_Current_RACUN.StavkeRacunaDView.Count <> 0 Then
          '1. racun ima stavke - treba odluciti hoce li se racun izbrisati ili ne .... 
          Dim frmAsk As New frm_Pub_MESSAGEBOX(str_UC_Djelatnik_MsgBox_AskExitNonEmptyBill, Enum_MessageBox.MSG_QUESTION)
          frmAsk.ShowDialog()
          ' When open bills are disabled, OK discards the entered items and goes to main. Any
          ' other answer keeps the bill and moves focus to the new-row cell so entry can continue.
          If frmAsk.DialogResult = Windows.Forms.DialogResult.OK Then
            'idemo na MAIN - trenutni racun - zanemari se podatak
            var_parentForm.UC_BPOS_START___M_A_I_N()
          Else
            'ostajemo na ovom ekranu
            UltraGrid_Main_NEW_ROW_CELL()
          End If
        Else
          '0. trenutni racun - zanemari se podatak
          var_parentForm.UC_BPOS_START___M_A_I_N()
        End If
      End If

    Catch ex As Exception
      ' Shows the error, puts focus back on the new-row cell and logs the full exception under a
      ' code unique to this method.
      Dim frmErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
      frmErr.ShowDialog()
      UltraGrid_Main_NEW_ROW_CELL()
      mod_log_ErrorFileWrite("2501119760037" & vbCrLf & ex.ToString)
    End Try
  End Sub

  'AKCIJE NA MAIN
  ' 0. OPCIJE_STAVKE_RACUNA
  Public Sub StartOption_STAVKA_RACUNA_OPCIJE()
    Try
      'OPCIJE_STAVKE_RACUNA    
      'NAPOMENA_ZA_STAVKU

      UltraGrid_Main.UpdateData()
      ' UpdateData commits pending cell edits before the active row is inspected, so the chosen
      ' option acts on committed values.
      If Not UltraGrid_Main.ActiveRow Is Nothing Then
        ' The add-row is the grid's empty template for a new item and has no bill item behind it,
        ' so item options are refused there.
        If Not UltraGrid_Main.ActiveRow.IsAddRow Then
          'trenutni racun
          Dim frmAsk_STAVKA As New frm_Djelatnik_OPCIJE_STAVKA()
          frmAsk_STAVKA.ShowDialog()
          If frmAsk_STAVKA.DialogResult = Windows.Forms.DialogResult.OK Then
            ' The dialog reports the pressed button by its name. Names not matched here do
            ' nothing, and a result other than OK skips the dispatch entirely.
            Select Case frmAsk_STAVKA.Sel_Btn_Name
              Case "btn_Option_NAPOMENA_ZA_STAVKU"
                ' NAPOMENA ZA STAVKU   
                Me.StartOption_NAPOMENA_STAVKA()
              Case "btn_Option_POPUST_NA_STAVKU"
                Me.StartOption_POPUST_NA_STAVKU()
              Case "btn_Option_CIJENA_STAVKE"
                Me.StartOption_IZMJENA_CIJENE_STAVKE()
              Case "btn_Option_KOLICINA_SA_VAGE"
                Me.StartOption_VAGA_KOLICINA_STAVKA()
            End Select
          End If
        Else
          ' The active row is the add-row.
          Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_SelectedArticleIsNewRow, Enum_MessageBox.MSG_ERROR)
          FRM.ShowDialog()
        End If
      Else
        ' No active row, which includes a bill with no items.
        Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
        FRM.ShowDialog()
      End If
      'MAIN GRID - selektiraj ga
      UltraGrid_Main.Select()
      ' Every path that does not throw ends here, so the main grid gets focus back after the
      ' dialog or error box closes.
      UltraGrid_Main.Focus()
    Catch ex As Exception
      Dim frmErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
      frmErr.ShowDialog()
      UltraGrid_Main_NEW_ROW_CELL()
      mod_log_ErrorFileWrite("2501119760038" & vbCrLf & ex.ToString)
    End Try
  End Sub
  'AKCIJE RACUN - GRID

  ' ID10 OPCIJE_STAVKE_RACUNA -> 
  ' 1. NAPOMENNA_ZA_STAVKU
  Public Sub StartOption_NAPOMENA_STAVKA()
    Try
      ' The test uses the active cell rather than the active row, so a row with no active cell
      ' counts as no item. The writes below go through ActiveRow, which is the same row.
      If Not UltraGrid_Main.ActiveCell Is Nothing Then
        If Not UltraGrid_Main.ActiveCell.Row.IsAddRow Then
          'trenutni racun
          Dim str_NAZIV As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveCell.Row.Cells("ar_naziv").Value)
          Dim str_NAPOMENA As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveCell.Row.Cells("rs_description").Value)

          ' The existing note is prefilled, and the prompt shows the item name in parentheses.
          Dim str_INSERT As String = mod_Input_INSERT_TEXT(str_NAPOMENA, 300, str_UC_Djelatnik_MsgBox_OpisArtikal & " (" & str_NAZIV & ")")
          ' The keyboard returns a sentinel string on cancel, and then the row is left untouched.
          If str_INSERT <> str_SYS_KEYBOARD_CANCELED Then
            ' Blank or whitespace-only input stores DBNull, which clears the note instead of
            ' saving an empty string. Other input is trimmed, so "  no ice " is saved as "no ice".
            ' The row is then auto-sized so a longer note fits.
            If str_INSERT.Trim = "" Then
              UltraGrid_Main.ActiveRow.Cells("rs_description").Value = System.DBNull.Value
            Else
              UltraGrid_Main.ActiveRow.Cells("rs_description").Value = str_INSERT.Trim
            End If
            'recalculate
            UltraGrid_Main.ActiveCell.Row.PerformAutoSize()
          End If

        Else
          Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_SelectedArticleIsNewRow, Enum_MessageBox.MSG_ERROR)
          FRM.ShowDialog()
        End If
      Else
        Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
        FRM.ShowDialog()
      End If
    Catch ex As Exception
      Dim frmErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
      frmErr.ShowDialog()
      UltraGrid_Main_NEW_ROW_CELL()
      mod_log_ErrorFileWrite("2501119760039" & vbCrLf & ex.ToString)
    End Try
  End Sub

  ' 2 OPCIJE_STAVKE_RACUNA -> 
  ' 2. POPUST_NA_STAVKU  :=> 
  Public Sub StartOption_POPUST_NA_STAVKU()
    Try
      ' Permission is tested before any grid check, so a denied user gets this message even when
      ' no item is selected.
      If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_POPUST = False Then
        Dim frm_Err As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
        frm_Err.ShowDialog()
        Exit Sub
      End If

      If Not UltraGrid_Main.ActiveRow Is Nothing Then
        If Not UltraGrid_Main.ActiveRow.IsAddRow Then
          'trenutni racun
          Dim int_ARTIKAL_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("rs_artikal_id_fk").Value)
          Dim str_ARTIKAL As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
          Dim int_OLD_POPUST As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("rs_popust").Value)
          ' The current discount is read through the integer converter and offered as the starting
          ' value.
          Dim dbl_RESULT As Double = mod_Input_INSERT_DOUBLE(int_OLD_POPUST, frm_keyboard_Msg_UNOS_POPUSTA_STAVKA & " (" & str_ARTIKAL & ")", False)

          ' The cancel sentinel is compared as a double. Any other number is treated as a real
          ' entry.
          If dbl_RESULT = var_Enum_KEYBOARD_NR_CANCELED Then
            Exit Sub
          End If
          ' MAKSIMALNA VRIJEDNOST POPUSTA 99% ili 100% (ovisi o konfiguraciji)
          Dim max_Val As Integer = 99
          ' The upper limit is 99 unless configuration allows 100. The entry is then clamped to
          ' 0..max_Val, so -5 becomes 0 and 150 becomes 99, or 100 with that setting.
          If varConfig_RAD_RACUNI.varConfig_POPUST_100_POSTO = True Then
            max_Val = 100
          End If
          ' BOUNDS
          If dbl_RESULT < 0 Then
            dbl_RESULT = 0
          ElseIf dbl_RESULT > max_Val Then
            dbl_RESULT = max_Val
          End If

          ' The row-level helper applies the percentage to this item only.
          UltraGrid_Main_SET_POPUST_POSTOTAK_ARTIKAL(UltraGrid_Main.ActiveRow, dbl_RESULT)

          'obnavljamo podatke
          UltraGrid_Main.UpdateData()
          ' UpdateData commits the row first so the bill totals are recomputed from the updated
          ' items. The new total is then sent to the customer display with the "####,##0.00"
          ' format, so 1234.5 appears as 1,234.50 under an en-US culture.
          v_Current_RACUN.Recalculate_TOTALS_BY_ARTIKLI()
          ReDisplay_TotalValues()
          DisplayKupacObj.DISPLAY_TEXT_UPDOWN2("", str_PT_UK, v_Current_RACUN.Total_Ukupno.ToString("####,##0.00"))

        Else
          Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_SelectedArticleIsNewRow, Enum_MessageBox.MSG_ERROR)
          FRM.ShowDialog()
        End If
      Else
        Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
        FRM.ShowDialog()
      End If
    Catch ex As Exception
      Dim frmErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
      frmErr.ShowDialog()
      UltraGrid_Main_NEW_ROW_CELL()
      mod_log_ErrorFileWrite("2501119760040" & vbCrLf & ex.ToString)
    End Try
  End Sub

  ' 3 OPCIJE_STAVKE_RACUNA -> 
  ' 3. CIJENA_STAVKA  :=> 
  Public Sub StartOption_IZMJENA_CIJENE_STAVKE()
    ' Here the permission test wraps the row checks, so the denial message sits in the outermost
    ' Else branch.
    Try
      'pojedinacni artikli - varijabla da li je dozvoljena ova opcija ........ 
      If varConfig_DJELATNIK_VODITELJ_USED.var_CONFIG_Djelatnik_RACUN_ARTIKAL_CIJENA Then
        If Not UltraGrid_Main.ActiveRow Is Nothing Then
          If Not UltraGrid_Main.ActiveRow.IsAddRow Then
            'trenutni racun
            Dim int_ARTIKAL_ID As Integer = mod_convert_data_DB_To_APP_Get_INTEGER(UltraGrid_Main.ActiveRow.Cells("rs_artikal_id_fk").Value)
            Dim str_ARTIKAL As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            Dim str_OLD_CIJENA As String = mod_convert_data_DB_To_APP_Get_DOUBLE(UltraGrid_Main.ActiveRow.Cells("rs_cijena").Value)
            Dim dbl_RESULT As Double = mod_Input_INSERT_DOUBLE(str_OLD_CIJENA, frm_keyboard_Msg_UNOS_CIJENA_ARTIKLA & ": " & str_ARTIKAL, False)

            ' Cancel leaves the price unchanged. A price that rounds to zero at two decimals is
            ' refused, so an entry of 0.004 is rejected the same way as 0.
            If dbl_RESULT = var_Enum_KEYBOARD_NR_CANCELED Then
              Exit Sub
            End If
            ' PROMJENA CIJENE - cijena ne smije biti 0 ... 
            If mod_public_ROUND_DOUBLE(dbl_RESULT, 2) = 0 Then
              Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_CijenaNula, Enum_MessageBox.MSG_ERROR)
              FRM.ShowDialog()
              Exit Sub
            End If

            ' The configured price-change action chooses which helper writes the new price. Every
            ' setting except ARTIKAL_IZMJENA_CIJENE_SA_POPUSTOM uses the main-price helper.
            If varConfig_RAD_RACUNI.varConfig_AKCIJA_IZMJENE_CIJENE_ARTIKLA = Enum_CONFIG_RACUN_IZMJENA_CIJENE_AKCIJA.ARTIKAL_IZMJENA_CIJENE_SA_POPUSTOM Then
              UltraGrid_Main_SET_ARTIKAL_CIJENA_SA_POPUSTOM(UltraGrid_Main.ActiveRow, dbl_RESULT)
            Else
              UltraGrid_Main_SET_ARTIKAL_CIJENA_GLAVNA(UltraGrid_Main.ActiveRow, dbl_RESULT)
            End If

          Else
            Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_SelectedArticleIsNewRow, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
          End If
        Else
          Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
          FRM.ShowDialog()
        End If
      Else
        Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_frmUserTools_MsgBox_OptionNotAllowed, Enum_MessageBox.MSG_ERROR)
        FRM.ShowDialog()
      End If
    Catch ex As Exception
      Dim frmErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
      frmErr.ShowDialog()
      UltraGrid_Main_NEW_ROW_CELL()
      mod_log_ErrorFileWrite("2501119760041" & vbCrLf & ex.ToString)
    End Try
  End Sub

  ' 4 OPCIJE_STAVKE_RACUNA -> 
  ' 4. VAGA_KOLICINA  :-=> 
  Public Sub StartOption_VAGA_KOLICINA_STAVKA()
    Try
      'ULAZIMO VEC U FORM - KOJI CE OBAVITI POSAO..... 
      'A. ima iskljucena vaga - javlja se da opcija nije ukljucena. 
      If Not UltraGrid_Main.ActiveRow Is Nothing Then
        If Not UltraGrid_Main.ActiveRow.IsAddRow Then
          'trenutni RACUN - nesto radimo
          If varConfig_VAGA.USE_VAGA = True Then
            ' Reached only when scale use is enabled. The scale dialog receives the scale
            ' configuration and the item name to display.
            Dim str_NAZIV_ARTIKAL As String = mod_convert_data_DB_To_APP_Get_TEXT(UltraGrid_Main.ActiveRow.Cells("ar_naziv").Value)
            'trenutni artikl da se prikaze  ARTIKAL
            Dim frmVAGA As New frm_Djelatnik_VAGA(varConfig_VAGA, str_NAZIV_ARTIKAL)
            frmVAGA.ShowDialog()
            ' A reading of -1 means the scale did not respond, and 0 means a zero weight. Both are
            ' tested before ErrorText, so a reading of -1 or 0 is reported that way even if error
            ' text is also set.
            If frmVAGA.read_Data_KOLICINA = -1 Then
              'NOT RESPONSE - ne reagira VAGA ako je ukljucena - ili odspojena
              ' javlja se greska - ali ne radi se nista - 
              Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_Podes_vaga_Message_VAGA_NOT_RESPONSE, Enum_MessageBox.MSG_ERROR)
              FRM.ShowDialog()
            ElseIf frmVAGA.read_Data_KOLICINA = 0 Then
              ' kolicina je NULA - javi :)
              Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_Podes_vaga_Message_VAGA_KOLICINA_NULA, Enum_MessageBox.MSG_ERROR)
              FRM.ShowDialog()
            ElseIf frmVAGA.ErrorText = "" Then
              'sve ok - read data

              ' DA LI IGRA ULOGU KOLIČINA decimalnost ili "int_rs_kolicina"
              'SET-ARTIKAL_KOLICINE
              Dim KOLICINA_VAGA As Double = 1
              ' With decimal quantities enabled, the reading is used as it is. Otherwise CInt
              ' rounds to the nearest even integer on halves (2.5 becomes 2) and anything below 1
              ' is raised to 1, so a 0.4 reading becomes 1. The initial value of 1 is always
              ' overwritten.
              Dim dbl_KOLICINA As Double
              Dim int_KOLICINA As Integer
              If varConfig_RAD_RACUNI.varConfig_DECIMALNA_KOLICINA_ARTIKLA = True Then
                dbl_KOLICINA = frmVAGA.read_Data_KOLICINA
                KOLICINA_VAGA = dbl_KOLICINA
              Else
                int_KOLICINA = CInt(frmVAGA.read_Data_KOLICINA)
                If int_KOLICINA < 1 Then int_KOLICINA = 1
                KOLICINA_VAGA = int_KOLICINA
              End If

              ' The quantity is written before the recalculation helper runs, so that helper works
              ' from the new value.
              UltraGrid_Main.ActiveRow.Cells("rs_kolicina").Value = KOLICINA_VAGA
              UltraGrid_Main_RECALCULATE_PROMJENA_KOLICINE(UltraGrid_Main.ActiveRow)

              'akcija NOVI RED
              If varConfig_TABLICA_RACUN.var_CONFIG_TablicaRacun_CHANGE_KOL_VAGA = Enum_CONFIG_RACUN_CHANGE_KOL_VAGA_NEWROW.NEW_ROW Then
                ' Focus moves to the new-row cell only when configuration says NEW_ROW. Otherwise
                ' it stays on the weighed item.
                UltraGrid_Main_NEW_ROW_CELL()
              End If
            Else
              'error na VAGI
              Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_VAGA_ERROR & vbCrLf & frmVAGA.ErrorText, Enum_MessageBox.MSG_ERROR)
              FRM.ShowDialog()
            End If
          Else
            Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_Opcija_Nije_Ukljucena, Enum_MessageBox.MSG_ERROR)
            FRM.ShowDialog()
          End If
        Else
          Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_SelectedArticleIsNewRow, Enum_MessageBox.MSG_ERROR)
          FRM.ShowDialog()
        End If
      Else
        Dim FRM As New frm_Pub_MESSAGEBOX_TIMER(str_UC_Djelatnik_MsgBox_NoArticles, Enum_MessageBox.MSG_ERROR)
        FRM.ShowDialog()
      End If

    Catch ex As Exception
      ' Unlike the other item actions, this handler does not move focus to the new-row cell.
      Dim frmErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
      frmErr.ShowDialog()
      mod_log_ErrorFileWrite("2501119761137" & vbCrLf & ex.ToString)
    End Try
  End Sub

  'CUSTOM OPCIJE -> pozivaju se dogadjaji da se pokrenu opcije
  ' 1. NAPOMENNA_ZA_STAVKU
  ' 2. POPUST_NA_STAVKU  :=> 
  ' 3. CIJENA_STAVKA  :=> 
  ' 4. VAGA_KOLICINA  :=> 
  Public Sub StartSelectedOption_CUSTOM_1()
    Try
      ' The action bound to custom button 1 is read from configuration and compared in sequence. A
      ' value that matches no branch does nothing.
      If varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.KALKULATOR Then
        ' kalkulator
        memFrm_Calculator.ShowDialog()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.LADICA Then
        'otvaranje ladice
        Dim prnClass = New cls_print_PRINTER_POS(varConfig_PRINTER_POS)
        ' The cash drawer is opened through the POS printer using the drawer print index, with no
        ' bill data passed.
        prnClass.StartOption_MAIN_PRINT(Enum_PrintIndex.PRINT___L_A_D_I_C_A, Nothing, Nothing, Nothing)

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_VRSTE_PLACANJA Then
        ' ZAKLJUCAK VRSTE PLACANJA
        Pub_ZakljucakInfoObj.Is_Vrsta_placanja = True
        ' Sets Is_Vrsta_placanja on the shared closing-info object, then passes that object and
        ' the current bill to the bill-closing routine.
        StartSelectedOption_ZAKLJUCAK_RACUNA(v_Current_RACUN, Pub_ZakljucakInfoObj)

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_GOTOVINA Then
        ' AKCIJE     RACUN_ZAKLJUCAK_GOTOVINA  =>
        Me.StartSelectedOption_ZAKLJUCAK_RACUNA_GOTOVINA()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.ZAKLJUCAK_KARTICE Then
        ' KARTICE                  
        Me.StartSelectedOption_ZAKLJUCAK_RACUNA_KARTICE()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.POPUST_RACUN Then
        Me.StartSelectedOption_AKCIJE_RACUN_POPUST_POSTOTAK()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.POPUST_STAVKA Then
        ' Item-level choices call the same methods as the options menu, so their permission and
        ' active-row checks still apply.
        Me.StartOption_POPUST_NA_STAVKU()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.NAPOMENA_STAVKA Then
        Me.StartOption_NAPOMENA_STAVKA()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.RACUN_NAPOMENA Then
        Me.StartSelectedOption_AKCIJE_RACUN_NAPOMENA()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.CIJENA_ARTIKLA Then
        Me.StartOption_IZMJENA_CIJENE_STAVKE()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.UCITAVANJE_POPUSTNIH_CIJENA Then
        'AKCIJE     POPUSTNE_CIJENE  =>
        Me.StartSelectedOption_AKCIJE_RACUN_POPUSTNE_CIJENE()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.IZVJESTAJI Then
        ' IZVJESTAJI
        mod_StartOpt_StartOption_IZVJESTAJI_IZBORNIK(v_Current_RACUN.Djelatnik_ID, v_Current_RACUN.Djelatnik_Name)

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.PONUDE Then
        Me.StartSelectedOption_IZBORNIK_LISTA_PONUDA()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.TVRTKE Then
        'DJELATNIK_VODITELJ_USED => TVRTKE
        mod_StartOpt_StartOption_TVRTKE(varConfig_DJELATNIK_VODITELJ_USED)

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.FISKALIZACIJA Then
        '### FISKALIZACIJA
        mod_StartOpt_StartOption_FISKALIZACIJA_NAKNADNO_POTPISIVANJE(varConfig_DJELATNIK_VODITELJ_USED)

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.VAGA_KOLICINA Then
        Me.StartOption_VAGA_KOLICINA_STAVKA()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.OSTATAK_ZA_VRACANJE Then
        mod_StartOpt_StartOption_OSTATAK_ZA_VRACANJE()

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.NAPOJNICE Then
        ' The employee item is built from the current bill's employee ID and name, the same pair
        ' that is passed to the reports menu.
        Dim obj As New cls_osn_DJELATNIK_Item With {.ID = v_Current_RACUN.Djelatnik_ID, .Naziv = v_Current_RACUN.Djelatnik_Name}
        mod_StartOpt_StartOption_NAPOJNICE(obj)

      ElseIf varConfig_CUSTOM_OPTIONS.CustomOption_1_Enum = Enum_CUSTOM_OPTIONS.TIP_RACUNA Then
        'TIP_RACUNA
        Me.StartSelectedOption_AKCIJE_TIP_RACUNA()
      End If
    Catch ex As Exception
      ' Exceptions raised here are only logged and no message box is shown. The item methods
      ' called above catch and report their own errors.
      mod_log_ErrorFileWrite("250119234494" & vbCrLf & ex.ToString)
    End Try
  End Sub

End Class
