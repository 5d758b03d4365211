Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Osnovno_ARTIKLI_Item
    Inherits System.Windows.Forms.Form

    'VARIJABLE

#Region "STARTUP OPTIONS "
    ''' <summary>
    ''' The user is asked for the label type, then the start position, then the copy count. A cancel
    ''' at any input step ends the method with nothing printed.
    ''' </summary>
    Public Sub StartOptions_ARTIKAL_PRINT_NALJEPNICA()
        Try

            '------------------------------------------------------------------------
            '---> UPIT O VRSTI NALJEPNICE KOJA SE SELEKTIRA <---
            '------------------------------------------------------------------------
            Using FormSelNaljepnicaType As New frm_Input_NALJEPNICA_TIP 'PITA O VRSTI NALJEPNICA
            ' Only an OK result starts the label steps. Closing the dialog any other way ends the
            ' method without printing.
            FormSelNaljepnicaType.ShowDialog()
            '------------------------------------------------------------------------


            '------------------------------------------------------------------------
            '---> IZVRSI POSTUPAK ZA ISPIS NALJEPNICE ARTIKLA <---
            '------------------------------------------------------------------------
            If FormSelNaljepnicaType.DialogResult = Windows.Forms.DialogResult.OK = True Then 'IZVRSI ISPIS NALJEPNICA 

                '----------------------------------------------------------------------------- 
                '---> POSTAVI FORMU ZA REFRESH <---
                '-----------------------------------------------------------------------------
                Me.Refresh() 'REFRESH TRENUTNE FORME
                ' The form repaints and pending messages are handled before the next input dialog
                ' opens, so the closed dialog's area is redrawn. The sleep blocks the UI thread
                ' for 600 ms.
                Application.DoEvents() 'CEKAJ 
                Threading.Thread.Sleep(600) 'CEKAJ 
                Me.Refresh()
                Application.DoEvents() 'CEKAJ
                '-----------------------------------------------------------------------------

                '-------------------------------------------------------------------
                '---> PITA SE SA KOJE LOKACIJE POCINJE ISPIS NALJEPNICA <---
                '-------------------------------------------------------------------
                mod_variable_Var_INTEGER_2 = CInt(mod_Input_INSERT_INTEGER(1, frm_keyboard_Msg_UNOS_ISPIS_NALJEPNICA_POCETAK, False)) 'SA POZICIJE 1 POCINJE KOD
                If mod_variable_Var_INTEGER_2 = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub 'PREKINUO UNOS BROJEKA
                ' The cancel check must come before the position is adjusted, so the cancel value
                ' is never changed into a real offset.
                If mod_variable_Var_INTEGER_2 > 0 Then mod_variable_Var_INTEGER_2 -= 1 'SAMO ONA VRIJEDNOST KOLIKO JE UPISANA I PREVUCI 1
                '-------------------------------------------------------------------


                '----------------------------------------------------------------------------- 
                '---> POSTAVI FORMU ZA REFRESH <---
                '-----------------------------------------------------------------------------
                Me.Refresh() 'REFRESH TRENUTNE FORME
                Application.DoEvents() 'CEKAJ 
                Threading.Thread.Sleep(600) 'CEKAJ 
                Me.Refresh()
                Application.DoEvents() 'CEKAJ
                '-----------------------------------------------------------------------------

                '------------------------------------------------------------------------------------
                '---> PITA UPISE SE BROJ NALJEPNICA ZA ISPIS <---
                '------------------------------------------------------------------------------------------------------------------
                mod_variable_Var_INTEGER_3 = CInt(mod_Input_INSERT_INTEGER(1, frm_keyboard_Msg_UNOS_BROJ_NALJEPNICA_ZA_ISPIS, False)) 'UPISI BROJ IZDANIH NALJEPNICA - ZA KOLIKO ŽELIS PRINTATI NALJEPNICA
                ' Both answers stay in shared variables rather than locals of this method, so any
                ' code reading them sees the values from the last run.
                If mod_variable_Var_INTEGER_3 = var_Enum_KEYBOARD_NR_CANCELED Then Exit Sub 'PREKINUO UNOS BROJEKA
                ' Zero or negative counts are raised to 1, so a confirmed entry always prints at
                ' least one label.
                If mod_variable_Var_INTEGER_3 < 1 Then mod_variable_Var_INTEGER_3 = 1 'POSTAVI MINIMALNI IZNOS OD 1 KOMADA
                '------------------------------------------------------------------------------------

                'ISPIS NALJEPNICA ARTIKAL
                mod_print_naljepnice_PRINT____M_A_I_N(Me.varCurrentArticle, Enum_PrintNaljepnicaObject.ARTIKAL, FormSelNaljepnicaType.EnumSelNaljpnicaType)

            End If
            End Using


        Catch ex As Exception
            ' Errors are written to the log file only and the user sees no message. The number
            ' marks where in the code the error was logged.
            mod_log_ErrorFileWrite("627566033" & vbNewLine & ex.ToString)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' True only when some row's arbk_ar_barcode equals inBarCode exactly as compared by =. An
    ''' empty view gives False. BARCODE_dview must be assigned first, because For Each over Nothing
    ''' throws.
    ''' </summary>
    Public Function Is_BARCODE_Exists_ForCurrentArtikal(ByVal inBarCode As String) As Boolean
        Is_BARCODE_Exists_ForCurrentArtikal = False

        Dim varCurrentBarCode As String

        'pretraga
        For Each dview_Item As DataRowView In BARCODE_dview
            varCurrentBarCode = mod_convert_data_DB_To_APP_Get_TEXT(dview_Item.Item("arbk_ar_barcode"))

            If varCurrentBarCode = inBarCode Then
                Is_BARCODE_Exists_ForCurrentArtikal = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns an empty string when no conflict is found, otherwise the message for the first
    ''' conflict only. The checks run in this order: main code against other articles' main codes,
    ''' against this article's additional list, and against other articles' additional codes; then
    ''' each additional code against other articles' additional codes and against other articles'
    ''' main codes. Rows that belong to the current article never count, so saving an article again
    ''' does not conflict with itself.
    ''' </summary>
    Public Function Is_All_BARCODES_Inserted_OK() As String

        Is_All_BARCODES_Inserted_OK = ""

        Dim varCurrent_barcodeDview As String
        Dim varCurrent_barcodeDB As String
        Dim varCurrent_barcodetArtID As Int32
        Dim varCurrent_barcodetName As String
        Dim varGlavniBarCode_DataTable As DataTable


        'PROVJERI DA UPIS GLAVNOG BAR KODA JE VALIDAN
        Dim varBarCodeMainToCheckForInsert As String = txt_barcode.Text.Trim

        'DEFINIRAJ DATASET ZA PRETRAGU
        Dim varArtikalItemList_GLAVNI As New cls_osn_ARTIKAL_List

        ' An empty or blank main barcode is allowed and skips the three main-barcode checks. The
        ' additional-barcode checks still run.
        If varBarCodeMainToCheckForInsert <> "" Then 'JE LI GLAVNI BAR KOD U UPISU
            '-------------------------------------------------------------
            '--- GLAVNI BAR KOD, POTREBNO PRETRAZITI GLAVNE OVE SA OVIM BAR KODOM ---> NELZE UPISATI ---- Mora moci uređivati artikl il selektirati njega za uređivanje
            '-------------------------------------------------------------

            varArtikalItemList_GLAVNI.Query_ar_barcode = varBarCodeMainToCheckForInsert
            varArtikalItemList_GLAVNI = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(varArtikalItemList_GLAVNI)

            'PRETRAZI LISTU GLAVNIH BAR KODOVA I PROVJERI JESU LI OVI BAR KODOVI U KOLIZIJI
            For Each varRow_ARTIKLI_GLAVNI_BARCODES As DataRow In varArtikalItemList_GLAVNI.Lista_DTable.Rows

                '--- DOHVATI VRIJEDNOSI ZA CURRENT BAR KOD
                varCurrent_barcodeDB = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_GLAVNI_BARCODES.Item("ar_barcode"))
                ' Every returned row with a different article ID counts as a conflict. The barcode
                ' text is not compared again here, so the query filter alone decides what matches.
                varCurrent_barcodetArtID = mod_convert_data_DB_To_APP_Get_INTEGER(varRow_ARTIKLI_GLAVNI_BARCODES.Item("ar_id_pk"))
                varCurrent_barcodetName = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_GLAVNI_BARCODES.Item("ar_naziv"))

                'PROVJERI DA SE RADI O TRENUTNOM ARTIKLU ILI NEKOM NOVOM
                If varCurrent_barcodetArtID <> Me.varCurrentArticle.id Then
                    Is_All_BARCODES_Inserted_OK = "Akcija nije dozvoljena! Upisani glavni bar kod već je definiran kao glavni bar kod za drugi artikal!" & vbNewLine &
                                                  "Naziv artikla: " & varCurrent_barcodetName & "."
                    Exit Function

                End If
            Next


        End If
        '-------------------------------------------------------------

        '-------------------------------------------------------------
        '--- GLAVNI BAR KOD SREDJEN U UPISU, POTREBNO PROVJERITI NI JE LI U POSTOJECOJ LISTI DODATNIH BAR KODOVA
        '--- Nelze ga upisati, treba maknuti iz liste dodatnih bar kodova da se može raditi odabir glavnog bar koda
        '-------------------------------------------------------------
        If varBarCodeMainToCheckForInsert <> "" Then 'JE LI GLAVNI BAR KOD U UPISU

            'PRETRAZI LISTU BAR KODOVA ZA DATI ARTIKL I PROVJERI DA NIJE U KOLIZIJI SA ZADANIM BAR KODOM
            For Each dview_ItemBarCode As DataRowView In BARCODE_dview

                '--- DOHVATI VRIJEDNOSI ZA CURRENT BAR KOD
                varCurrent_barcodeDview = mod_convert_data_DB_To_APP_Get_TEXT(dview_ItemBarCode.Item("arbk_ar_barcode"))

                '--- ISPUNI EVENTUALI MESSAGE
                If varCurrent_barcodeDview = varBarCodeMainToCheckForInsert Then
                    Is_All_BARCODES_Inserted_OK = "Akcija nije dozvoljena! Glavni bar kod je sadržan i u listi dodatnih bar kodova za trenutni artikal!"
                    Exit Function
                End If

            Next
        End If
        '-------------------------------------------------------------

        '-------------------------------------------------------------
        '--- DODATNI BAR KOD, POTREBNO PRETRAZITI GLAVNE OVE SA OVIM BAR KODOM ---> NELZE UPISATI ---- Mora moci uređivati artikl il selektirati njega za uređivanje
        '-------------------------------------------------------------
        If varBarCodeMainToCheckForInsert <> "" Then 'JE LI GLAVNI BAR KOD U UPISU

            'PRETRAZI LISTU BAR KODOVA ZA DATI ARTIKL I PROVJERI DA NIJE U KOLIZIJI SA ZADANIM BAR KODOM
            varGlavniBarCode_DataTable = var_DatabaseObject.DBase_Get_ARTIKLI_BAR_KODOVI_LISTA(-1, varBarCodeMainToCheckForInsert) 'PRETRAZI PO SVIM ARTIKLIMA, ZADANI BARKOD

            'PRETRAZI DA NIJE U POTENCIJALNOJ KOLIZIJI U SLUCAJU DA SE U LISTI POKLAPANJEM DODATNOG I GLAVNOG NASAO UPIS
            For Each varRow_ARTIKLI_BARCODES As DataRow In varGlavniBarCode_DataTable.Rows

                '--- DOHVATI VRIJEDNOSI ZA CURRENT BAR KOD
                varCurrent_barcodeDB = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_BARCODES.Item("arbk_ar_barcode"))
                ' In the additional-barcode table the owning article is arbk_ar_id_fk, not
                ' ar_id_pk.
                varCurrent_barcodetArtID = mod_convert_data_DB_To_APP_Get_INTEGER(varRow_ARTIKLI_BARCODES.Item("arbk_ar_id_fk"))
                varCurrent_barcodetName = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_BARCODES.Item("ar_naziv"))


                'PROVJERI DA SE RADI O TRENUTNOM ARTIKLU ILI NEKOM NOVOM
                If varCurrent_barcodetArtID <> Me.varCurrentArticle.id Then
                    Is_All_BARCODES_Inserted_OK = "Akcija nije dozvoljena! Upisani glavni bar kod već je definiran kao dodatni bar kod za drugi artikal!" & vbNewLine &
                                                  "Naziv artikla: " & varCurrent_barcodetName & "." & vbNewLine &
                                                  "Bar kod: " & varCurrent_barcodeDB & "."
                    Exit Function
                End If

            Next
        End If
        '-------------------------------------------------------------

        '-------------------------------------------------------------
        '--- DODATNI BAR KOD, MORA SE PROVJERITI DA NIJE U POSTOJECOJ LISTI DODATNIH, ---> NELZE UPISATI ---- Mora moci uređivati artikl il selektirati njega za uređivanje
        '-------------------------------------------------------------
        For Each dview_Item As DataRowView In BARCODE_dview
            'DODATNI BAR KOD --> VARIJABLA
            varCurrent_barcodeDview = mod_convert_data_DB_To_APP_Get_TEXT(dview_Item.Item("arbk_ar_barcode"))

            ' -1 searches all articles. This check and the next one run one database query for
            ' each row in the grid, so the cost grows with the number of additional barcodes.
            varGlavniBarCode_DataTable = var_DatabaseObject.DBase_Get_ARTIKLI_BAR_KODOVI_LISTA(-1, varCurrent_barcodeDview) 'PRETRAZI PO SVIM ARTIKLIMA - OVAJ MORA BAR KODOM
            For Each varRow_ARTIKLI_BARCODES As DataRow In varGlavniBarCode_DataTable.Rows

                '--- DOHVATI VRIJEDNOSI ZA CURRENT BAR KOD
                varCurrent_barcodeDB = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_BARCODES.Item("arbk_ar_barcode"))
                ' A conflict needs both the same barcode text and a different owner. Rows the
                ' query returns for other text, or for the current article, are passed over.
                varCurrent_barcodetArtID = mod_convert_data_DB_To_APP_Get_INTEGER(varRow_ARTIKLI_BARCODES.Item("arbk_ar_id_fk"))
                varCurrent_barcodetName = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_BARCODES.Item("ar_naziv"))

                'PROVJERI DA SE RADI O TRENUTNOM ARTIKLU ILI NEKOM NOVOM
                If varCurrent_barcodeDB = varCurrent_barcodeDview And varCurrent_barcodetArtID <> Me.varCurrentArticle.id Then
                    Is_All_BARCODES_Inserted_OK = "Akcija nije dozvoljena! Upisani dodatni bar kod već je definiran kao dodatni bar kod za drugi artikal!" & vbNewLine &
                                                  "Naziv artikla: " & varCurrent_barcodetName & "." & vbNewLine &
                                                  "Bar kod: " & varCurrent_barcodeDB & "."

                    Exit Function
                End If

            Next
        Next
        '-------------------------------------------------------------

        '-------------------------------------------------------------
        '--- DODATNI BAR KOD, MORA SE PROVJERITI DA NIJE U POSTOJECOJ LISTI GLAVNIH, ---> NELZE UPISATI ---- Mora moci uređivati artikl il selektirati njega za uređivanje
        '-------------------------------------------------------------
        For Each dview_Item As DataRowView In BARCODE_dview

            'DODATNI BAR KOD --> VARIJABLA
            varCurrent_barcodeDview = mod_convert_data_DB_To_APP_Get_TEXT(dview_Item.Item("arbk_ar_barcode"))

            ' The list object from the main-barcode check is reused. Only its barcode filter is
            ' changed for each row before the query replaces it.
            varArtikalItemList_GLAVNI.Query_ar_barcode = varCurrent_barcodeDview
            varArtikalItemList_GLAVNI = var_DatabaseObject.DBase_Get_ARTIKLI_LISTA(varArtikalItemList_GLAVNI)


            'PRETRAZI LISTU GLAVNIH BAR KODOVA I PROVJERI JESU LI OVI BAR KODOVI U KOLIZIJI
            For Each varRow_ARTIKLI_GLAVNI_BARCODES As DataRow In varArtikalItemList_GLAVNI.Lista_DTable.Rows

                '--- DOHVATI VRIJEDNOSI ZA CURRENT BAR KOD
                varCurrent_barcodeDB = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_GLAVNI_BARCODES.Item("ar_barcode"))
                varCurrent_barcodetArtID = mod_convert_data_DB_To_APP_Get_INTEGER(varRow_ARTIKLI_GLAVNI_BARCODES.Item("ar_id_pk"))
                varCurrent_barcodetName = mod_convert_data_DB_To_APP_Get_TEXT(varRow_ARTIKLI_GLAVNI_BARCODES.Item("ar_naziv"))


                'PROVJERI DA SE RADI O TRENUTNOM ARTIKLU ILI NEKOM NOVOM
                If varCurrent_barcodeDB = varCurrent_barcodeDview And varCurrent_barcodetArtID <> Me.varCurrentArticle.id Then
                    Is_All_BARCODES_Inserted_OK = "Akcija nije dozvoljena! Upisani dodatni bar kod već je definiran kao glavni bar kod za drugi artikal!" & vbNewLine &
                                                  "Naziv artikla: " & varCurrent_barcodetName & "." & vbNewLine &
                                                  "Bar kod: " & varCurrent_barcodeDB & "."
                    Exit Function


                End If
            Next
        Next
        '-------------------------------------------------------------

    End Function

#Region "DODATNI BARKODOVI"

#Region "GRID DODATNI BARKODOVI EVENTI"

    ''' <summary>
    ''' The activated row is also marked selected, so the highlight follows keyboard and mouse
    ''' activation.
    ''' </summary>
    Private Sub UltraGrid_BarCode_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid_BarCode.AfterRowActivate
        Try

            '--- PRIKAZI ULTRA GRID RED
            Me.UltraGrid_BarCode.ActiveRow.Selected = True


        Catch ex As Exception
            mod_log_ErrorFileWrite("973821011" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_BarCode_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid_BarCode.InitializeLayout
        Try

            '------------------------------------------------------------------------------
            '---------> DEFINIRAJ I POŠALJI POSTAVKE ULTRAGRID-a <------------------------
            '------------------------------------------------------------------------------

            '------- SAKRIJ SVE KOLUMNE --------------------------------------------
            mod_ultra_grid_SetAllColumns_Unvisible_NoEdit(Me.UltraGrid_BarCode)
            ' Band and column headers are hidden. After all columns are hidden, only the barcode
            ' column is shown, 140 wide.
            Me.UltraGrid_BarCode.DisplayLayout.Bands(0).HeaderVisible = False
            Me.UltraGrid_BarCode.DisplayLayout.Bands(0).ColHeadersVisible = False


            '------- SET COLUMN --------------------------------------------
            mod_ultra_grid_SetAppereanceOfColumn(Me.UltraGrid_BarCode, "arbk_ar_barcode", str_GridHeader_BAR_CODE, "", 140, Infragistics.Win.HAlign.Left, Infragistics.Win.HAlign.Left, 0)

        Catch ex As Exception
            mod_log_ErrorFileWrite("973821012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down are left to the grid inside its rows. At the first or last row, or when no row
    ''' is active, they move focus to the previous or next control. Enter always moves focus on.
    ''' </summary>
    Private Sub UltraGrid_BarCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles UltraGrid_BarCode.KeyDown
        Try

            If e.KeyCode = Keys.Down Then

                If Me.UltraGrid_BarCode.ActiveRow Is Nothing = True Then
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Else

                    ' Down leaves the grid only from the last row, so moving through earlier rows
                    ' stays inside the grid.
                    If Me.UltraGrid_BarCode.ActiveRow.Index = Me.UltraGrid_BarCode.Rows.Count - 1 Then
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    End If
                End If

            ElseIf e.KeyCode = Keys.Up Then

                If Me.UltraGrid_BarCode.ActiveRow Is Nothing = True Then
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                Else

                    If Me.UltraGrid_BarCode.ActiveRow.Index = 0 Then
                        Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                    End If
                End If


            ElseIf e.KeyCode = Keys.Enter Then

                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf e.KeyCode = Keys.Back Then

                ' Backspace clears the selected barcode and F4 opens the selection, so these keys
                ' never edit grid text.
                StartOptions_CLEAR_BARCODE()

            ElseIf e.KeyCode = Keys.F4 Then

                StartOptions_SELECT_BARCODE()

            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("623434015" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid_BarCode_GotFocus(sender As Object, e As EventArgs) Handles UltraGrid_BarCode.GotFocus
        Try

            ' The white background marks the focused grid. LostFocus restores the skin color.
            Me.UltraGrid_BarCode.DisplayLayout.Appearance.BackColor = Color.White

            Me.lab_opt_F.Text = str_frmArticlesDetails_F_options_Choose_BARCODE

            ' On the touch program type the keyboard button is hidden while the grid has focus.
            ' Nothing here shows it again.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.TOUCH Then
                Me.UltraButton_Keyboard.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UltraGrid_BarCode_LostFocus(sender As Object, e As EventArgs) Handles UltraGrid_BarCode.LostFocus
        Try
            Me.UltraGrid_BarCode.DisplayLayout.Appearance.BackColor = ObjSkin_FORMS.Frm_Sel_GridView_BackColor
        Catch ex As Exception

        End Try
    End Sub


#End Region

#End Region


#Region "DESIGNER VARIABLES"
#End Region


End Class
