' Loads, shows and reads back one cls_sklad_IZDATNICA_Item on this form. SetData stores the item
' in Current_Obj, copies its header fields into labels, binds its Result_DView to the grid, and
' refreshes the totals, the sort order and the grid caption. Current_Obj is the state every other
' method reads, so SetData must run before the redisplay, sort and GetIzdatnica methods.
' enum_FormMode controls four things: the captions, the view layout applied on load, which
' function keys act, and whether closing asks the user first. Most methods catch their own
' exceptions and write them to the error log instead of rethrowing.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Ionic.Zip
Imports BarcodeControl
Imports Infragistics.Win.UltraWinToolbars


Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------


    '######################################################################
    '######################################################################
    Private Sub frm_adminSklad_IzdatnicaDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setup exceptions are logged and swallowed, so the form still opens even if captions or
        ' layout fail partway.
        Try

            ' This runs before the mode switch, so the title and labels already match the mode
            ' when the view layout is applied.
            Call SetAllStaticStrings()

            '--------------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------
            Select Case enum_FormMode

                ' Only these two modes are handled. Any other value leaves the designer layout in
                ' place.
                Case Enum_DialogMode.VIEW_READONLY

                    Call SetView_READ_ONLY()


                Case Enum_DialogMode.VIEW_EDIT

                    ' IsFormDirty is cleared after either view is set. The form therefore opens
                    ' clean, and FormClosing will not ask about changes until something sets the
                    ' flag again.
                    Call SetView_EDIT()

            End Select

            '--------------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------

            IsFormDirty = False

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340801" & vbCrLf & ex.ToString)

        End Try

    End Sub
    '######################################################################

    '######################################################################
    Private Sub frm_adminSklad_IzdatnicaDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The mode decides the shortcut set. Read-only mode reacts to F2, F7, F10, F11 and Escape.
        ' Edit mode also maps F3, F4, F5, F6, F8, F9, F12 and Enter to the StartOption_ actions.
        Try

            If Me.enum_FormMode = Enum_DialogMode.VIEW_READONLY Then

                Select Case e.KeyCode

                    Case Keys.F2 : Call StartOption_REDOSLIJED()

                    Case Keys.F7 : Call StartOption_PRINT()

                    ' Both helper forms are shown modally from member fields, so this key handler
                    ' waits until they close.
                    Case Keys.F10 : memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : memFrm_Calendar.ShowDialog()


                    Case Keys.Escape

                        ' Escape in read-only mode clears NeedToSaveOnExit and sets DialogResult,
                        ' which closes a form shown with ShowDialog. FormClosing then returns at
                        ' once because the mode is read-only.
                        Me.NeedToSaveOnExit = False
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK

                    ' F8 and F9 are matched here but trigger nothing in read-only mode.
                    Case Keys.F8

                    Case Keys.F9

                End Select

            ElseIf Me.enum_FormMode = Enum_DialogMode.VIEW_EDIT Then

                Select Case e.KeyCode

                    Case Keys.F2 : Call StartOption_REDOSLIJED()
                    Case Keys.F4 : Call StartOption_IZMJENA_ZAGLAVLJA()
                    Case Keys.F3 : Call StartOption_ADD_KALO_OTPIS()
                    Case Keys.F5 : Call StartOption_ADD_STAVKA()
                    Case Keys.F6 : Call StartOption_IZMJENA_STAVKE()
                    Case Keys.F8 : Call StartOption_BRISI_STAVKU()
                    Case Keys.F12 : Call StartOption_PONISTI_IZDATNICU()

                    Case Keys.F10 : memFrm_Calculator.ShowDialog()
                    Case Keys.F11 : memFrm_Calendar.ShowDialog()

                    Case Keys.F9 : Call StartOption_KNJIZENJE()

                    ' Enter opens the item details only in edit mode. In read-only mode Enter is
                    ' not handled at all.
                    Case Keys.Enter : Call StartOption_DETALJI_STAVKE()

                    Case Keys.Escape
                        ' Escape in edit mode marks the document for saving and closes the form.
                        ' FormClosing then decides whether to ask, based on NeedMsgBoxOnExit and
                        ' IsFormDirty.
                        Me.NeedToSaveOnExit = True
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK

                    Case Keys.F7

                End Select

            End If

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340803" & vbCrLf & ex.ToString)

        End Try

    End Sub
    '######################################################################

    '######################################################################
    Private Sub frm_adminSklad_IzdatnicaDetails_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' Read-only forms, and forms with NeedMsgBoxOnExit set to False, close without any
            ' question.
            If Me.enum_FormMode = Enum_DialogMode.VIEW_READONLY Then Exit Sub

            If Me.NeedMsgBoxOnExit = False Then Exit Sub


            '---------------------------------------------------------------------------
            If Me.IsFormDirty Then

                ' The user is asked only when IsFormDirty is set, so a clean form closes silently.
                ' enum_ExitPoruka chooses which message text is shown. Apart from the text, both
                ' branches behave the same.
                If Me.enum_ExitPoruka = Enum_Info_SKLADISNI_DOKUMENT_EXIT_PORUKA.EXIT_SNIMANJE_PROMJENA_NEPROKNJIZENO Then

                    Dim MsgB As New frm_Pub_MESSAGEBOX(frm_Izdatnica_AskToExit_PORUKA_SNIMANJE_ALI_NIJE_PROKNJIZENO, Enum_MessageBox.MSG_QUESTION)
                    MsgB.ShowDialog()

                    If MsgB.DialogResult = System.Windows.Forms.DialogResult.OK Then

                        ' On OK, StartOption_EXIT runs and the close goes ahead.
                        Call Me.StartOption_EXIT()
                    Else
                        ' Any result other than OK cancels the close, and the form stays open.
                        e.Cancel = True
                    End If
                Else

                    Dim MsgB As New frm_Pub_MESSAGEBOX(frm_Izdatnica_AskToExit_PORUKA_BEZ_SNIMANJA_PROMJENA, Enum_MessageBox.MSG_QUESTION)
                    MsgB.ShowDialog()

                    If MsgB.DialogResult = System.Windows.Forms.DialogResult.OK Then

                        Call Me.StartOption_EXIT()
                    Else
                        e.Cancel = True
                    End If

                End If
                '---------------------------------------------------------------------------

            End If

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340802" & vbCrLf & ex.ToString)

        End Try

    End Sub
    '######################################################################

    '######################################################################
    Public Sub SetAllStaticStrings()
        Try

            lbl_Stat_1.Text = str_PT_BROJ_IZDATNICE
            lbl_Stat_2.Text = str_PT_UDALJENA_LOKACIJA
            lbl_Stat_3.Text = str_PT_DATUM_IZDATNICE
            lbl_Stat_4.Text = str_PT_OPIS_IZDATNICE
            lbl_Stat_5.Text = str_PT_NAPOMENA

            ' Labels 7–9 and 11–13 reuse the same str_PT_OSNOVICA, str_PT_PDV and str_PT_UKUPNO
            ' texts for the two groups of totals that Redisplay_Count_Data fills.
            lbl_Stat_7.Text = str_PT_OSNOVICA
            lbl_Stat_8.Text = str_PT_PDV
            lbl_Stat_9.Text = str_PT_UKUPNO
            lbl_Stat_10.Text = str_PT_UK_POV_NAK

            lbl_Stat_11.Text = str_PT_OSNOVICA
            lbl_Stat_12.Text = str_PT_PDV
            lbl_Stat_13.Text = str_PT_UKUPNO
            lbl_Stat_14.Text = str_UKUPNO_NABAVA
            lbl_Stat_15.Text = str_UKUPNO_ZADUZENJE

            UltraButton_Redoslijed.Text = str_Btn_REDOSLIJED
            UltraButton_PonistiIzdatnicu.Text = str_Btn_PONISTI_IZDATNICU
            UltraButton_KnjizenjeIzdatnice.Text = str_Btn_UnosUSistem
            UltraButton_UpisStavke.Text = str_Btn_UnosStavke
            UltraButton_UpisKaloOtpisa.Text = str_Btn_UNOS_KALO_OTPISA
            UltraButton_IzmjenaStavke.Text = str_Btn_IzmjenaStavke
            UltraButton_BrisanjeStavke.Text = str_Btn_BrisanjeStavke
            UltraButton_DetaljiStavke.Text = str_Btn_DetaljiStavke
            UltraButton_IzmjenaZaglavlja.Text = str_Btn_DefinicijaZaglavlja
            UltraButton_Tisak.Text = str_Btn_ISPIS

            Select Case enum_FormMode

                ' The title bar and lbl_main always get the same text, chosen by mode.
                Case Enum_DialogMode.VIEW_READONLY
                    Me.Text = frm_Izdatnica_MainLabel_PREGLED_IZDATNICE
                    lbl_main.Text = frm_Izdatnica_MainLabel_PREGLED_IZDATNICE

                Case Enum_DialogMode.VIEW_EDIT
                    Me.Text = frm_Izdatnica_MainLabel_IZMJENA_IZDATNICE
                    lbl_main.Text = frm_Izdatnica_MainLabel_IZMJENA_IZDATNICE

            End Select

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340804" & vbCrLf & ex.ToString)

        End Try
    End Sub
    '######################################################################

    '######################################################################
    Public Sub SetData(ByVal InObj As cls_sklad_IZDATNICA_Item)
        Try

            Current_Obj = InObj

            lbl_broj.Text = CStr(Current_Obj.Broj)
            lbl_mjesto_otpreme.Text = Current_Obj.MjestoOtpremeName
            lbl_mjesto_otpreme_id.Text = CStr(Current_Obj.MjestoOtpremeID)

            ' A DateTime that was never set equals DateTime.MinValue, whose year is 1. An unset
            ' time therefore shows as an empty label rather than 01.01.0001 00:00.
            If Current_Obj.Time.Year <> 1 Then
                lbl_datum.Text = Current_Obj.Time.ToString("dd.MM.yyyy HH:mm")
            Else
                lbl_datum.Text = ""
            End If

            lbl_opis.Text = Current_Obj.Opis
            lbl_napomena.Text = Current_Obj.Napomena

            ' The grid is bound directly to Result_DView. Changing that view's Sort in
            ' Apply_GridListSort reorders the grid without rebinding it.
            UltraGrid_Main.DataSource = Current_Obj.Result_DView

            Call Redisplay_Count_Data()

            '----------------------------------------
            Current_Obj.SortBy_Index = 0
            ' Each call to SetData resets the sort to index 0 (is_id_pk). Apply_GridListSort must
            ' run before Redisplay_GridHeader, because the caption includes the SortBy_Description
            ' that Apply_GridListSort writes.
            Call Apply_GridListSort()
            Call Redisplay_GridHeader()
            '----------------------------------------

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340807" & vbCrLf & ex.ToString)

        End Try


    End Sub
    '######################################################################

    '######################################################################
    Public Function GetNextFree_ID() As Integer

        ' Returns one more than the largest is_id_pk among the grid rows. For example, ids 3, 7
        ' and 5 give 8. An empty grid gives 1, and because the running maximum starts at 0, ids of
        ' zero or below never raise it.
        Dim row As UltraGridRow
        Dim id As Integer = 0

        Dim id_current As Integer = 0

        For Each row In UltraGrid_Main.Rows

            id_current = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(row.Cells("is_id_pk").Value))

            If id < id_current Then
                id = id_current
            End If

        Next

        id = id + 1

        Return id

    End Function
    '######################################################################

    '######################################################################
    Public Function CreateSortByList() As System.Data.DataTable

        ' Builds the sort choices as index/name pairs. Each SortIndex must match a Case in
        ' Apply_GridListSort, or picking that entry will change nothing.
        Dim dtable As New DataTable

        dtable.Columns.Add("SortIndex", Type.GetType("System.Int32"))
        dtable.Columns.Add("SortByName", Type.GetType("System.String"))

        ' Index 0 is the sort that SetData applies by default.
        dtable.Rows.Add(New Object() {0, str_SortBy_VRIJEME_UNOSA})
        dtable.Rows.Add(New Object() {1, str_SortBy_NAZIV_ARTIKLA})
        dtable.Rows.Add(New Object() {2, str_SortBy_GRUPA})

        dtable.Rows.Add(New Object() {3, str_SortBy_NABAVNA_CIJENA})
        dtable.Rows.Add(New Object() {4, str_SortBy_KOLICINA})
        dtable.Rows.Add(New Object() {5, str_SortBy_IZNOS})


        Return dtable

    End Function
    '######################################################################

    '######################################################################
    Public Sub Apply_GridListSort()
        Try

            ' Each index sets one Result_DView column as the sort key and a matching description.
            ' An index outside 0–5 matches no case, so the previous Sort and SortBy_Description
            ' stay in effect.
            Select Case Current_Obj.SortBy_Index

                Case 0
                    Current_Obj.Result_DView.Sort = "is_id_pk"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_VRIJEME_UNOSA

                Case 1
                    Current_Obj.Result_DView.Sort = "ar_naziv"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NAZIV_ARTIKLA

                Case 2
                    Current_Obj.Result_DView.Sort = "ga_name"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_GRUPA

                    '----
                Case 3
                    Current_Obj.Result_DView.Sort = "is_pros_nab_vpc"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_NABAVNA_CIJENA

                Case 4
                    Current_Obj.Result_DView.Sort = "is_kolicina"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_KOLICINA

                Case 5
                    Current_Obj.Result_DView.Sort = "is_tot_ukupno"
                    Current_Obj.SortBy_Description = str_REDOSLIJED & " " & str_SortBy_IZNOS

            End Select

            '-----------------------------

            If Not UltraGrid_Main.ActiveRow Is Nothing Then
                ' Re-sorting can move the active row out of sight, so it is scrolled back into
                ' view in the grid's first row scroll region.
                UltraGrid_Main.DisplayLayout.RowScrollRegions(0).ScrollRowIntoView(UltraGrid_Main.ActiveRow)
            End If

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56740813" & vbCrLf & ex.ToString)

        End Try
    End Sub
    '######################################################################

    '######################################################################
    Public Sub Redisplay_GridHeader()
        Try

            ' The caption has two lines. With 12 rows, the first line is the frmItemNr_GridCaption
            ' text, a colon, two spaces and 12, and the sort description follows on the second
            ' line. Call this after rows or the sort change so the count stays current.
            UltraGrid_Main.Text = frmItemNr_GridCaption & ":  " & CStr(UltraGrid_Main.Rows.Count) & vbCrLf & Current_Obj.SortBy_Description

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56840813" & vbCrLf & ex.ToString)

        End Try
    End Sub
    '######################################################################

    '######################################################################
    Public Sub Redisplay_IzdatnicaHeader()
        Try

            ' Repeats the header-label filling from SetData, but without rebinding the grid or
            ' resetting the sort. This lets the header be refreshed on its own.
            lbl_broj.Text = CStr(Current_Obj.Broj)
            lbl_mjesto_otpreme.Text = Current_Obj.MjestoOtpremeName
            lbl_mjesto_otpreme_id.Text = CStr(Current_Obj.MjestoOtpremeID)

            If Current_Obj.Time.Year <> 1 Then
                lbl_datum.Text = Current_Obj.Time.ToString("dd.MM.yyyy HH:mm")
            Else
                lbl_datum.Text = ""
            End If

            lbl_opis.Text = Current_Obj.Opis
            lbl_napomena.Text = Current_Obj.Napomena


        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340806" & vbCrLf & ex.ToString)

        End Try
    End Sub
    '######################################################################

    '######################################################################
    Public Function GetIzdatnica() As cls_sklad_IZDATNICA_Item
        Try

            ' Reads the header labels back into Current_Obj, the reverse of
            ' Redisplay_IzdatnicaHeader, except that Time is not written back. CInt throws on
            ' empty or non-numeric label text. In that case the error is logged, and Current_Obj
            ' is returned with only the fields assigned before the failure changed.
            Current_Obj.Broj = CInt(lbl_broj.Text)
            Current_Obj.MjestoOtpremeID = CInt(lbl_mjesto_otpreme_id.Text)
            Current_Obj.MjestoOtpremeName = lbl_mjesto_otpreme.Text

            Current_Obj.Napomena = lbl_napomena.Text
            Current_Obj.Opis = lbl_opis.Text

            Return Current_Obj


        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("56340808" & vbCrLf & ex.ToString)
            Return Current_Obj

        End Try
    End Function
    '######################################################################

    '######################################################################
    Public Sub Redisplay_Count_Data()
        Try

            ' The totals are read as already computed from Current_Obj's Count_ properties. The
            ' format adds digit grouping and always two decimals. For example, 1234.5 becomes
            ' 1,234.50 where the current culture uses comma grouping and a period decimal point.
            lbl_Count_pov_naknada.Text = Current_Obj.Count_POVRATNA_NAKNADA.ToString("####,##0.00")

            lbl_Count_Nabava_OSNOVICA.Text = Current_Obj.Count_Nabava_OSNOVICA.ToString("####,##0.00")
            lbl_Count_Nabava_PDV.Text = Current_Obj.Count_Nabava_PDV.ToString("####,##0.00")
            lbl_Count_Nabava_UKUPNO.Text = Current_Obj.Count_Nabava_UKUPNO.ToString("####,##0.00")

            lbl_Count_Zaduzenje_OSNOVICA.Text = Current_Obj.Count_Zaduzenje_OSNOVICA.ToString("####,##0.00")
            lbl_Count_Zaduzenje_PDV.Text = Current_Obj.Count_Zaduzenje_PDV.ToString("####,##0.00")
            lbl_Count_Zaduzenje_UKUPNO.Text = Current_Obj.Count_Zaduzenje_UKUPNO.ToString("####,##0.00")

        Catch ex As Exception

            Call mod_LOG_ERRORS.mod_log_ErrorFileWrite("85202427" & vbCrLf & ex.ToString)

            ' If reading any total fails, all seven labels are reset to zero text, so they never
            ' show a mix of new and stale totals.
            lbl_Count_pov_naknada.Text = "0,00"

            lbl_Count_Nabava_OSNOVICA.Text = "0,00"
            lbl_Count_Nabava_PDV.Text = "0,00"
            lbl_Count_Nabava_UKUPNO.Text = "0,00"

            lbl_Count_Zaduzenje_OSNOVICA.Text = "0,00"
            lbl_Count_Zaduzenje_PDV.Text = "0,00"
            lbl_Count_Zaduzenje_UKUPNO.Text = "0,00"

        End Try
    End Sub
    '######################################################################

End Class
