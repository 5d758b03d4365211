' Chooses how an invoice is fiscalised and sends waiting e-invoices in a batch from the staff
' side, and holds Croatian UI text for tips, bill closing and e-invoice screens. The batch sender
' checks the configured e-invoice provider first. For ePoslovanje it opens that provider's dialog.
' For MER it loads every waiting invoice, validates, sends and saves each one, then refreshes the
' main form's pending counter. Two functions map an invoice's payment category, customer and VAT
' status to Enum_TIP_FISKALIZACIJE. They read different settings (configuration objects versus the
' is_U_SUSTAVU_PDV_A_FIRMA field), so they can give different results for the same invoice.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlParameter
Imports System.Data.SqlServerCe
Imports System.Xml
Imports System.Web
Imports System.Runtime.Serialization.Json
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports System.Math
Imports System.ServiceProcess
Imports ZXing
Imports ZXing.QrCode
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinToolbars
Imports ZXing.Common
Imports Infragistics.Win.UltraWinChart
Imports System.Management
Imports System.Security
Imports System.Net.Http
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Report
Imports BluePOSM_Pekara_Solsato

Public Module Module7


    Public str_frmUserTools_Option_ZakljucakGotovina As String = "Zaključak računa GOTOVINA"
    Public str_frmUserTools_Option_ZakljucakKartica As String = "Zaključak računa KARTICA"

    Public str_PT_DODATNI_BAR_KODOVI As String = "Dodatni bar kodovi:"

    Public str_GridHeader_POR_BROJ As String = "Por.broj"
    Public str_GridHeader_DRZAVA As String = "Država"

    Public str_frmPDVGroup_Keyboard_NAZIV As String = "Unesite naziv porezne grupe."
    Public str_frmPDVGroup_Keyboard_TEKST_POREZNE_OBVEZE As String = "Unesite tekst porezner obveze."

    Public str_Podes_IzgledPonude_LblStat_SHOW_IMAGE_BARCODE_main As String = "ISPIS SLIKE HUB3 BAR KODA"
    Public str_Podes_IzgledPonude_LblStat_SHOW_IMAGE_BARCODE_desc As String = "Da li se ispisuje HUB3 barkod preko kojeg je moguće vršiti plaćanje Foto nalogom (zahtjeva IBAN broj u licenci korisnika)."

    Public str_PT_TIP_POREZA As String = "Tip poreza:"
    Public str_PT_TEKST_POREZNE_OBVEZE As String = "Tekst porezne obveze:"

    Public str_NAP_STAVKE As String = "NAP. STAVKE"

    Public str_Btn_IZUZECE_OD_PRIMANJA_ERACUNA As String = "Izuzeće od primanja ERačuna"

    Public str_F_NAPOMENA_STAVKA As String = "Nap. stavke"
    Public str_CustomOption_NAPOMENA_STAVKE As String = "NAPOMENA STAVKE"

    Public str_F_NAPOJNICE As String = "Napojnice"
    Public str_F_TIP_RACUNA As String = "Tip Računa"
    Public str_Btn_NAP_STAVKE As String = "NAP. STAVKE"

    Public str_CAP_NAPOJNICE As String = "NAPOJNICE"
    Public str_CAP_TIP_RACUNA As String = "TIP RAČUNA"

    Public str_NAPOJNICE As String = "NAPOJNICE"
    Public str_TIP_RACUNA As String = "TIP RAČUNA"

    Public str_Btn_KREIRAJ_UBL_XML As String = "Kreiraj UBL XML datoteku"

    Public str_UC_Admin_tool_man_E_RACUNI_POSREDNIK As String = "Posrednik za izdavanje E-Računa"

    Public frm_SistPos_lbl_stat_KORISTENJE_NAPOJNICA_main As String = "KORIŠTENJE NAPOJNICA"
    Public frm_SistPos_lbl_stat_KORISTENJE_NAPOJNICA_desc As String = "Da li se u dijelu za djelatnika prikazuje Botun NAPOJNICA i informacija o statusu FISKALIZIRANIH NAPOJNICA."

    Public frm_SistPos_lbl_stat_KORISTENJE_POVRATNE_NAKNADE_main As String = "KORIŠTENJE POVRATNE NAKNADA"
    Public frm_SistPos_lbl_stat_KORISTENJE_POVRATNE_NAKNADE_desc As String = "Da li se u dijelu za djelatnika prikazuje informacija o ukupnoj vrijednosti povratne naknade."

    Public str_UC_Admin_tool_ser_EXTERNI_SUSTAVI_E_RACUN_POSREDNIK As String = "ERačun posrednik"

    Public str_Btn_ZAKLJ_PLAC As String = "ZAKLJ. PLAĆ."

    Public str_Btn_ZAKLJUCAK_GOTOVINA As String = "ZAKLJ. GOTOV."
    Public str_Btn_ZAKLJUCAK_KARTICA As String = "ZAKLJ. KARTICA"


    ''' <summary>
    ''' Read only by CHECK_FISKALIZACIJA_ACTION, and it starts as True. When it is False, that
    ''' function gives BEZ_FISKALIZACIJE to every invoice in payment category 3.
    ''' </summary>
    Public is_U_SUSTAVU_PDV_A_FIRMA As Boolean = True

    Public str_UC_Admin_tool_man_E_RACUNI_TRANS_RACUNI_ZA_TVRTKE As String = "Transakcijski računi za tvrtke"

    Public str_PT_FISKAL As String = "Fiskal:"

    Public str_frmPrintA4_lbl_FISKALIZACIJA As String = "Fiskalizacija:"
    Public str_PRINT_FISKALIZACIJA As String = "Fiskalizacija:"

    Public str_PT_TIP_FISKALIZACIJE As String = "Tip fiskalizacije:"

    Public str_Btn_ODABERI_R1_TVRTKA As String = "Odaberi (R1 TVRTKA)"
    Public str_Btn_ODABERI_R1_OSOBA As String = "Odaberi (R1 OSOBA)"

    Public strMAIN_BrojNefiskERacuna_NE_POSTOJI As String = "Svi ERačuni su poslani"
    Public strMAIN_BrojNefiskERacuna_POSTOJI As String = "Postoje ERacuni na čekanju"

    Public str_Btn_SLANJE_E_RACUNA As String = "Slanje E-Računa"
    Public str_Btn_API_KEY As String = "API Key"

    Public str_PT_API_KEY As String = "API Key:"

    Public str_GridHeader_F As String = "F"

    ''' <summary>
    ''' Display names for the three Enum_TIP_FISKALIZACIJE members.
    ''' mod_datatables_get_OPCIJE_TIP_FISKALIZACIJE uses them as its row names.
    ''' </summary>
    Public str_BEZ_FISKALIZACIJE As String = "BEZ FISKALIZACIJE"
    Public str_FISKALIZACIJA_1 As String = "FISKALIZACIJA 1"
    Public str_FISKALIZACIJA_2 As String = "FISKALIZACIJA 2"

    Public str_PT_FISKALIZACIJA As String = "Fiskalizacija:"


    ''' <summary>
    ''' Return type of both fiscalisation-choosing functions. BEZ_FISKALIZACIJE is -1, so the enum's
    ''' default value 0 matches none of the members.
    ''' </summary>
    Public Enum Enum_TIP_FISKALIZACIJE
        BEZ_FISKALIZACIJE = -1
        FISKALIZACIJA_1 = 1
        FISKALIZACIJA_2 = 2
    End Enum

    ''' <summary>
    ''' Builds an Index/Name table of the three fiscalisation choices, for example to bind to a
    ''' picker. Rows 1 and 2 carry their enum values, but the first row's Index 0 is not
    ''' BEZ_FISKALIZACIJE's value -1. If building fails, the error is logged under code 340907 and
    ''' the table is returned as far as it was built.
    ''' </summary>
    Public Function mod_datatables_get_OPCIJE_TIP_FISKALIZACIJE() As DataTable
        Dim myTable As New DataTable

        Try

            myTable.Columns.Add("Index", System.Type.GetType("System.Int32"))
            myTable.Columns.Add("Name", System.Type.GetType("System.String"))

            myTable.Rows.Add(0, str_BEZ_FISKALIZACIJE)
            myTable.Rows.Add(1, str_FISKALIZACIJA_1)
            myTable.Rows.Add(2, str_FISKALIZACIJA_2)

            Return myTable
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("340907" & vbNewLine & ex.ToString)

            Return myTable
        End Try
    End Function

    ''' <summary>
    ''' Slanje E-racuna na cekanju s blagajne (uredivanje racuna). Uz posrednika Moj-eRacun svaki racun
    ''' na cekanju se provjerava, salje (ERacun_Send_MOJ_E_RACUN) i oznacava poslanim; za ePoslovanje se
    ''' otvara radni prostor posrednika.
    ''' </summary>
    Public Sub Forma_ZA_SLANJE_ERACUNA_KROZ_DIO_ZA_DJETANIKA()
        Try
            ' The provider index decides the path. E_POSLOVANJE opens its own dialog, refreshes
            ' the pending count and stops. MER has an empty case, so it falls through to the batch
            ' below. Any other value, including BEZ_PROVIDERA, shows an error and stops.
            Select Case varConfig_EXT_SUSTAVI_ERACUN_POSREDNIK.v_ERacun_Provider_Index
                Case Module8_MER.Enum_ERACUN_PROVIDERI.E_POSLOVANJE
                    Dim eposl As New Frm_Eracun_Eposlovanje_MAIN
                    eposl.ShowDialog()
                    memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()
                    Exit Sub
                Case Module8_MER.Enum_ERACUN_PROVIDERI.MER
                Case Else
                    Dim msg1 As New frm_Pub_MESSAGEBOX("Opcija nije dozvoljena! Nije definiran ERačun posrednik!", Enum_MessageBox.MSG_ERROR)
                    msg1.ShowDialog()
                    Exit Sub
            End Select

            Dim ListaObj As New cls_preg_Racuni_FISK2
            ' A 2000–2100 date range makes the query cover practically every date. Together with
            ' status 2 and the RACUNI_U_CEKANJU list type, it returns the headers of waiting
            ' e-invoices.
            ListaObj.Query_Day_START = New DateTime(2000, 1, 1)
            ListaObj.Query_Day_END = New DateTime(2100, 1, 1)
            ListaObj.Query_STATUS = 2
            ListaObj.var_Enum_ERacun_List = Enum_ERACUN_LIST.RACUNI_U_CEKANJU
            ListaObj = var_DatabaseObject.DBase_Pregledi_Get_RACUNI_ZAGLAVLJE_FISK_2(ListaObj)

            ' When nothing is waiting, the user is told all e-invoices were sent, and the method
            ' stops before asking anything.
            If ListaObj.ListaRacuna_DTable.Rows.Count = 0 Then
                Dim msg2 As New frm_Pub_MESSAGEBOX(strMAIN_BrojNefiskERacuna_NE_POSTOJI, Enum_MessageBox.MSG_INFO)
                msg2.ShowDialog()
                Exit Sub
            End If

            Dim msgAsk As New frm_Pub_MESSAGEBOX("E-računa na čekanju: " & ListaObj.ListaRacuna_DTable.Rows.Count & ". Poslati ih posredniku?", Enum_MessageBox.MSG_QUESTION)
            msgAsk.ShowDialog()
            ' Only an OK answer continues. Any other dialog result leaves every invoice untouched.
            If msgAsk.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim BrojPoslanih As Integer = 0
            Dim Greske As String = ""
            For Each RacunRow As DataRow In ListaObj.ListaRacuna_DTable.Rows
                ' Each header row supplies only its rz_id_pk. The full invoice is reloaded by that
                ' ID, so validation and sending work on the loaded invoice object.
                Dim RacunObj As cls_main_RACUN = var_DatabaseObject.DBase_Pregledi_Get_RACUN_BY_ID(mod_CONVERT_DATA.mod_convert_data_DB_To_APP_Get_INTEGER(RacunRow("rz_id_pk")))
                ' An empty message means the invoice passed validation. A non-empty message skips
                ' sending and becomes this invoice's error line.
                Dim Poruka As String = mod_eracun_MOJ_E_RACUN_Is_Racun_MAL_Valid_For_Eracun(RacunObj)
                If Poruka = "" Then
                    RacunObj = ERacun_Send_MOJ_E_RACUN(RacunObj)
                    ' The send result reports failure through Fisk2_ERROR. Only an empty value
                    ' counts as success; then the returned object is saved and counted. A failed
                    ' send is not saved, so that invoice is still returned by the waiting query on
                    ' the next run.
                    Poruka = RacunObj.Fisk2_ERROR
                    If Poruka = "" Then
                        var_DatabaseObject.DBase_Djelatnik_Update_RACUN_FISKAL_2(RacunObj)
                        BrojPoslanih += 1
                    End If
                End If
                ' Errors build up one line per invoice, as "full number: message". A failing
                ' invoice therefore does not stop the rest of the batch.
                If Poruka <> "" Then Greske = Greske & RacunObj.Racun_Full_Nr & ": " & Poruka & vbNewLine
            Next

            ' The main form's pending counter is refreshed whether or not some sends failed, so it
            ' reflects the invoices that were saved.
            memfrm_frmMain.StartAction_BrojNefiskaliziranihRacuna()

            ' With no errors, an info box shows the sent count. Otherwise an error box shows the
            ' count followed by each failed invoice's line.
            If Greske = "" Then
                Dim msg3 As New frm_Pub_MESSAGEBOX("Poslano E-računa: " & BrojPoslanih & ".", Enum_MessageBox.MSG_INFO)
                msg3.ShowDialog()
            Else
                Dim msg4 As New frm_Pub_MESSAGEBOX("Poslano E-računa: " & BrojPoslanih & "." & vbNewLine & Greske, Enum_MessageBox.MSG_ERROR)
                msg4.ShowDialog()
            End If

        Catch ex As Exception
            ' An unexpected exception ends the loop at the current invoice. Invoices already saved
            ' stay saved, the message is shown to the user and the full trace is logged.
            Dim msgErr As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            msgErr.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56473455450646" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses fiscalisation from the invoice's main payment category. When the "only transaction
    ''' accounts" setting is on, every invoice gets BEZ_FISKALIZACIJE. Otherwise categories 1, 2, 5
    ''' and 7 get FISKALIZACIJA_1, and any category not listed gets BEZ_FISKALIZACIJE. Category 3
    ''' depends on the customer. A company with an OIB gets FISKALIZACIJA_2 if v_U_Sustavu_PDV is
    ''' on, else BEZ. A company without an OIB gets BEZ, and anything else gets FISKALIZACIJA_1.
    ''' Example: category 3, Tvrtka_ID 12, OIB set, PDV off gives BEZ_FISKALIZACIJE.
    ''' </summary>
    Public Function mod_fiskalizacija_IS_RACUN_FOR_FISKALIZACIJA(InObj As cls_main_RACUN) As Enum_TIP_FISKALIZACIJE
        Try

            If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI = False Then

                Select Case InObj.Racun_Placanje_MainCategory_ID
                    Case 1
                        Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                    Case 2 'KARTICA
                        Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                    Case 3 'TRANSAKCIJSKI RACUN
                        If varConfig_RAD_OSNOVNO.varConfig_FISKALIZACIJA_SAMO_TRANSAKCIJSKI_RACUNI Then
                            Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
                        Else
                            ' VB's And evaluates both sides. A Nothing OIB compares equal to "",
                            ' so it counts as missing, and an ID of -1 marks no company.
                            If InObj.Racun_Tvrtka_OIB <> "" And InObj.Racun_Tvrtka_ID <> -1 Then 'TVRTKA
                                If varConfig_FISKALIZACIJA.v_U_Sustavu_PDV Then
                                    Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_2
                                Else
                                    Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
                                End If
                            ElseIf InObj.Racun_Tvrtka_OIB = "" And InObj.Racun_Tvrtka_ID <> -1 Then 'TVRTKA
                                Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
                            ElseIf InObj.Racun_Narucitelj_ID <> -1 Then 'FYZICKA OSOBA
                                Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                            End If


                            ' Reached in category 3 when there is neither a company nor an
                            ' ordering person (both IDs -1). That case still gets FISKALIZACIJA_1.
                            Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                        End If

                    Case 5 'PAY PASS
                        Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                    Case 7 'SODEXO
                        Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                    Case Else
                        Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
                End Select

            Else

                Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE

            End If

        Catch ex As Exception
            ' On error, the failure is logged and Nothing is returned. For this enum that is 0,
            ' which is none of the three members.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("56473455450645" & vbNewLine & ex.ToString)

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Applies the same category-3 customer rules as the function above, with three differences. It
    ''' is gated by the module field is_U_SUSTAVU_PDV_A_FIRMA rather than configuration. It ignores
    ''' the transaction-accounts-only setting. It gives FISKALIZACIJA_1 to every other category,
    ''' including ones the other function maps to BEZ_FISKALIZACIJE. Example: category 4 gets
    ''' FISKALIZACIJA_1 here.
    ''' </summary>
    Public Function CHECK_FISKALIZACIJA_ACTION(inObj As cls_main_RACUN) As Enum_TIP_FISKALIZACIJE
        If inObj.Racun_Placanje_MainCategory_ID = 3 Then
            If is_U_SUSTAVU_PDV_A_FIRMA Then
                If inObj.Racun_Tvrtka_OIB <> "" And inObj.Racun_Tvrtka_ID <> -1 Then
                    Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_2
                ElseIf inObj.Racun_Tvrtka_OIB = "" And inObj.Racun_Tvrtka_ID <> -1 Then
                    Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
                ElseIf inObj.Racun_Narucitelj_ID <> -1 Then
                    Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
                End If
                Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1

            Else
                Return Enum_TIP_FISKALIZACIJE.BEZ_FISKALIZACIJE
            End If

        Else
            Return Enum_TIP_FISKALIZACIJE.FISKALIZACIJA_1
        End If
    End Function

End Module
