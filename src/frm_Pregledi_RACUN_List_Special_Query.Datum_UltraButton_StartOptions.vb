' These handlers collect the filter criteria for an invoice query: a start and end date from two
' calendar combos, plus optional filters. Each filter keeps its ID in a label and its display name
' in a text box. SELECT buttons open a list-picker dialog filled from a list that is loaded into a
' form variable on first use, and write the picked ID and name back. CLEAR buttons blank both
' controls. OK builds a new SelQueryObject from these controls and closes the dialog with OK. The
' Enter, Up and Down keys and the up/down buttons move focus between fields, with a fixed backward
' path for the two date combos.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule


Partial Public Class frm_Pregledi_RACUN_List_Special_Query
    Inherits Form


    ''' <summary>
    ''' Shared KeyDown handler for both date combos, so that the keyboard moves through the form
    ''' like Tab does.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_KeyDown(sender As Object, e As KeyEventArgs) Handles UltraCalCombo_Datum_START.KeyDown, UltraCalCombo_Datum_END.KeyDown
        Try
            Dim senderObject As UltraCalendarCombo = DirectCast(sender, UltraCalendarCombo)

            'PROVJERE
            If senderObject.DroppedDown = True Then Exit Sub

            ' While the calendar dropdown is open, the handler returns early so the dropdown gets
            ' the keys for picking a date. Otherwise each handled key is marked Handled so the
            ' combo does not also treat it as input.
            Select Case e.KeyCode

                ' Enter and Down both move forward in tab order, taking only tab stops, going into
                ' nested controls and wrapping from the last control to the first.
                Case Keys.Enter

                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                Case Keys.Down
                    e.Handled = True
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                ' Up does not use the tab order. From START it jumps to the fiscalisation box, and
                ' from END it jumps to START.
                Case Keys.Up
                    e.Handled = True

                    ' The target is chosen by the sender's Name, so renaming either combo in the
                    ' designer silently turns Up into a no-op for it.
                    If senderObject.Name = "UltraCalCombo_Datum_START" Then

                        txt_fiskalizacija.Select()
                        txt_fiskalizacija.Focus()

                    ElseIf senderObject.Name = "UltraCalCombo_Datum_END" Then

                        UltraCalCombo_Datum_START.Select()
                        UltraCalCombo_Datum_START.Focus()

                    End If

                ' Escape is matched but does nothing here.
                Case Keys.Escape

            End Select
        Catch ex As Exception
            mod_log_ErrorFileWrite("338455012" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When a date combo gets focus, it is given the skin's focus colours and the two option labels
    ''' show the calendar help texts.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_Enter(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_START.Enter, UltraCalCombo_Datum_END.Enter
        Try
            Dim senderObject As UltraCalendarCombo = DirectCast(sender, UltraCalendarCombo)

            senderObject.Appearance.BackColor = ObjSkin_FORMS.TextBoxGotFocus_BackColor
            senderObject.Appearance.ForeColor = ObjSkin_FORMS.TextBoxGotFocus_ForeColor

            lab_F_options_1.Text = frmPregFilter_F_Option_CalendarText_1
            lab_F_options_2.Text = frmPregFilter_F_Option_CalendarText_2

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455013" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Only the colours are restored on leave; the option label texts set on Enter are left as they
    ''' are.
    ''' </summary>
    Private Sub UltraCalCombo_Datum_Leave(sender As Object, e As EventArgs) Handles UltraCalCombo_Datum_START.Leave, UltraCalCombo_Datum_END.Leave
        Try
            Dim senderObject As UltraCalendarCombo = DirectCast(sender, UltraCalendarCombo)
            senderObject.Appearance.BackColor = ObjSkin_FORMS.TextBoxLostFocus_BackColor
            senderObject.Appearance.ForeColor = ObjSkin_FORMS.TextBoxLostFocus_ForeColor

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455014" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns off the calendar's message box for too many selected days. Whatever limit the calendar
    ''' info enforces is left to it; only the message is suppressed.
    ''' </summary>
    Private Sub UltraCalendarInfo_BeforeSelectedDateRangeChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeSelectedDateRangeChangeEventArgs) Handles UltraCalendarInfoMain_START.BeforeSelectedDateRangeChange, UltraCalendarInfoMain_END.BeforeSelectedDateRangeChange
        Try
            'Samo 1 datum
            e.DisplayMaxSelectedDaysErrorMsg = False
        Catch ex As Exception
            mod_log_ErrorFileWrite("338455015" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Each OK replaces SelQueryObject with a fresh instance, so nothing from an earlier query
    ''' carries over into this one.
    ''' </summary>
    Private Sub UltraButton_OK_Click(sender As Object, e As EventArgs) Handles UltraButton_OK.Click
        Try
            SelQueryObject = New cls_preg_Racuni_POSEBNA_Query

            ' CDate throws if a combo holds no valid date. The Catch below then reports it and
            ' leaves DialogResult unset, so the dialog stays open.
            SelQueryObject.var_UseTime_Start = CDate(UltraCalCombo_Datum_START.Value)
            SelQueryObject.var_UseTime_End = CDate(UltraCalCombo_Datum_END.Value)

            ' The dates are widened to whole days: a start of day D at 14:30 becomes D 00:00:00,
            ' and an end of day E at 09:10 becomes E 23:59:59. Both boundary days are therefore
            ' fully included.
            SelQueryObject.var_UseTime_Start = New Date(SelQueryObject.var_UseTime_Start.Year, SelQueryObject.var_UseTime_Start.Month, SelQueryObject.var_UseTime_Start.Day, 0, 0, 0)
            SelQueryObject.var_UseTime_End = New Date(SelQueryObject.var_UseTime_End.Year, SelQueryObject.var_UseTime_End.Month, SelQueryObject.var_UseTime_End.Day, 23, 59, 59)

            'DJELATNIK
            If lbl_djelatnik_ID.Text <> "" Then
                ' The label text is assigned as is. The select method fills it with a CInt value
                ' converted to text, so it is either a whole number or empty.
                SelQueryObject.var_UseDjelatnik_ID = lbl_djelatnik_ID.Text
                SelQueryObject.var_UseDjelatnik_Name = txt_djelatnik.Text
            Else
                ' An empty ID label means nothing was picked, and the query object gets -1 with an
                ' empty name. Every filter below follows the same pattern.
                SelQueryObject.var_UseDjelatnik_ID = -1
                SelQueryObject.var_UseDjelatnik_Name = ""
            End If

            'NACIN PLACANJA
            If lbl_nacin_placanja_ID.Text <> "" Then
                SelQueryObject.var_UseNacinPlacanja_ID = lbl_nacin_placanja_ID.Text
                SelQueryObject.var_UseNacinPlacanja_Name = txt_placanje.Text
            Else
                SelQueryObject.var_UseNacinPlacanja_ID = -1
                SelQueryObject.var_UseNacinPlacanja_Name = ""
            End If

            'TVRTKA
            If lbl_tvrtka_ID.Text <> "" Then
                SelQueryObject.var_UseTvrtka_ID = lbl_tvrtka_ID.Text
                SelQueryObject.var_UseTvrtka_Name = txt_tvrtka.Text
            Else
                SelQueryObject.var_UseTvrtka_ID = -1
                SelQueryObject.var_UseTvrtka_Name = ""
            End If

            'NARUCITELJ
            If lbl_narucitelj_ID.Text <> "" Then
                ' The person (Osoba) controls feed the NARUCITELJ fields of the query object.
                SelQueryObject.var_UseNarucitelj_ID = lbl_narucitelj_ID.Text
                SelQueryObject.var_UseNarucitelj_Name = txt_osoba.Text
            Else
                SelQueryObject.var_UseNarucitelj_ID = -1
                SelQueryObject.var_UseNarucitelj_Name = ""
            End If

            'KASA
            If lbl_kasa_ID.Text <> "" Then
                SelQueryObject.var_UseKasa_ID = lbl_kasa_ID.Text
                SelQueryObject.var_UseKasa_Name = txt_kasa.Text
            Else
                SelQueryObject.var_UseKasa_ID = -1
                SelQueryObject.var_UseKasa_Name = ""
            End If

            'ARTIKAL
            If lbl_artikal_ID.Text <> "" Then
                SelQueryObject.var_UseArtikal_ID = lbl_artikal_ID.Text
                SelQueryObject.var_UseArtikal_Name = txt_artikal.Text
            Else
                SelQueryObject.var_UseArtikal_ID = -1
                SelQueryObject.var_UseArtikal_Name = ""
            End If

            ' The article-group filter is read independently of the article filter, so both can be
            ' set together.
            If lbl_grupa_artikala_ID.Text <> "" Then
                SelQueryObject.var_UseArtikalGrupa_ID = lbl_grupa_artikala_ID.Text
                SelQueryObject.var_UseArtikalGrupa_Name = txt_grupa_artikala.Text
            Else
                SelQueryObject.var_UseArtikalGrupa_ID = -1
                SelQueryObject.var_UseArtikalGrupa_Name = ""
            End If

            'POPUST
            If lbl_popust_ID.Text <> "" Then
                SelQueryObject.var_UsePopust_ID = lbl_popust_ID.Text
                SelQueryObject.var_UsePopust_Name = txt_popust.Text
            Else
                SelQueryObject.var_UsePopust_ID = -1
                SelQueryObject.var_UsePopust_Name = ""
            End If

            'NAPOJNICA
            If lbl_napojnica_ID.Text <> "" Then
                SelQueryObject.var_UseNapojnica_ID = lbl_napojnica_ID.Text
                SelQueryObject.var_UseNapojnica_Name = txt_napojnica.Text
            Else
                SelQueryObject.var_UseNapojnica_ID = -1
                SelQueryObject.var_UseNapojnica_Name = ""
            End If

            'FISKALIZACIJA
            If lbl_fiskalizacija_ID.Text <> "" Then
                SelQueryObject.var_UseFiskalizacija_ID = lbl_fiskalizacija_ID.Text
                SelQueryObject.var_UseFiskalizacija_Name = txt_fiskalizacija.Text
            Else
                SelQueryObject.var_UseFiskalizacija_ID = -1
                SelQueryObject.var_UseFiskalizacija_Name = ""
            End If

            'END
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Any failure while building the query is shown in the shared message box as well as
            ' logged.
            Dim mssg As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            mssg.ShowDialog()
            mod_log_ErrorFileWrite("338455016" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel only sets DialogResult. SelQueryObject is not touched, so it keeps whatever it held
    ''' before.
    ''' </summary>
    Private Sub UltraButton_Cancel_Click(sender As Object, e As EventArgs) Handles UltraButton_Cancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            mod_log_ErrorFileWrite("338455017" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The on-screen down button does the same forward move as the Enter and Down keys.
    ''' </summary>
    Private Sub UltraButton_down_Click(sender As Object, e As EventArgs) Handles UltraButton_down.Click
        Try
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Catch ex As Exception
            mod_log_ErrorFileWrite("338455018" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When a calendar combo has focus, ActiveControl is its embedded edit box, which is detected
    ''' here by its type name as a string. The Parent's name then picks the same targets as the Up
    ''' key. If ActiveControl is Nothing, GetType throws and the error is only logged.
    ''' </summary>
    Private Sub UltraButton_up_Click(sender As Object, e As EventArgs) Handles UltraButton_up.Click
        Try
            If Me.ActiveControl.GetType.ToString = "Infragistics.Win.EmbeddableTextBoxWithUIPermissions" Then

                Dim userObjUC As EmbeddableTextBoxWithUIPermissions = DirectCast(Me.ActiveControl, EmbeddableTextBoxWithUIPermissions)

                Select Case userObjUC.Parent.Name

                    Case "UltraCalCombo_Datum_START"

                        txt_fiskalizacija.Select()
                        txt_fiskalizacija.Focus()


                    Case "UltraCalCombo_Datum_END"

                        UltraCalCombo_Datum_START.Select()
                        UltraCalCombo_Datum_START.Focus()

                End Select

            Else
                ' Any other control moves backward in tab order, with wrapping.
                Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
            End If


        Catch ex As Exception
            mod_log_ErrorFileWrite("338455019" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves every SELECT/CLEAR button pair and dispatches on the button Name. A
    ''' button whose name matches no Case does nothing.
    ''' </summary>
    Private Sub UltraButton_ALL_Click(sender As Object, e As EventArgs) Handles UltraButton_Djelatnik_SELECT.Click, UltraButton_Djelatnik_CLEAR.Click, UltraButton_Placanje_SELECT.Click, UltraButton_Placanje_CLEAR.Click, UltraButton_Tvrtka_SELECT.Click, UltraButton_Tvrtka_CLEAR.Click, UltraButton_Osoba_SELECT.Click, UltraButton_Osoba_CLEAR.Click, UltraButton_Kasa_SELECT.Click, UltraButton_Kasa_CLEAR.Click, UltraButton_Artikli_SELECT.Click, UltraButton_Artikli_CLEAR.Click, UltraButton_Grupa_Artikala_SELECT.Click, UltraButton_Grupa_Artikala_CLEAR.Click, UltraButton_Popust_SELECT.Click, UltraButton_Popust_CLEAR.Click, UltraButton_Napojnica_SELECT.Click, UltraButton_Napojnica_CLEAR.Click, UltraButton_Fiskalizacija_SELECT.Click, UltraButton_Fiskalizacija_CLEAR.Click
        Try
            Dim sendObj As UltraButton = DirectCast(sender, UltraButton)

            Select Case sendObj.Name
                Case "UltraButton_Djelatnik_SELECT" 'SELEKTIRANJE DJELATNIK
                    StartOptions_SelectDjelatnik()

                ' Clearing empties both the name box and the ID label. The empty label is what
                ' makes OK write -1 for that filter. Focus then returns to the name box.
                Case "UltraButton_Djelatnik_CLEAR" 'DJELATNIK CLEAR
                    txt_djelatnik.Text = ""
                    lbl_djelatnik_ID.Text = ""
                    txt_djelatnik.Select()
                    txt_djelatnik.Focus()


                Case "UltraButton_Placanje_SELECT" 'SELEKTIRANJE NACINI PLACANJA
                    StartOptions_NaciniPlacanja()

                Case "UltraButton_Placanje_CLEAR" 'NACINI PLACANJA CLEAR
                    txt_placanje.Text = ""
                    lbl_nacin_placanja_ID.Text = ""
                    txt_placanje.Select()
                    txt_placanje.Focus()

                Case "UltraButton_Tvrtka_SELECT" 'SELEKTIRANJE TVRTKA
                    StartOptions_Tvrtka()

                Case "UltraButton_Tvrtka_CLEAR" 'TVRTKA CLEAR
                    txt_tvrtka.Text = ""
                    lbl_tvrtka_ID.Text = ""
                    txt_tvrtka.Select()
                    txt_tvrtka.Focus()

                Case "UltraButton_Osoba_SELECT" 'SELEKTIRANJE OSOBA
                    StartOptions_Osoba()

                ' The Osoba buttons work on the narucitelj ID label, matching what OK reads for
                ' NARUCITELJ.
                Case "UltraButton_Osoba_CLEAR" 'OSOBA CLEAR
                    txt_osoba.Text = ""
                    lbl_narucitelj_ID.Text = ""
                    txt_osoba.Select()
                    txt_osoba.Focus()

                Case "UltraButton_Kasa_SELECT" 'SELEKTIRANJE KASA
                    StartOptions_Kasa()

                Case "UltraButton_Kasa_CLEAR" 'KASA CLEAR
                    txt_kasa.Text = ""
                    lbl_kasa_ID.Text = ""
                    txt_kasa.Select()
                    txt_kasa.Focus()

                Case "UltraButton_Artikli_SELECT" 'SELEKTIRANJE ARTIKAL
                    StartOptions_Artikal()

                Case "UltraButton_Artikli_CLEAR" 'ARTIKAL CLEAR
                    txt_artikal.Text = ""
                    lbl_artikal_ID.Text = ""
                    txt_artikal.Select()
                    txt_artikal.Focus()

                Case "UltraButton_Grupa_Artikala_SELECT"
                    StartOptions_Grupa_Artikala()

                Case "UltraButton_Grupa_Artikala_CLEAR"
                    txt_grupa_artikala.Text = ""
                    lbl_grupa_artikala_ID.Text = ""
                    txt_grupa_artikala.Select()
                    txt_grupa_artikala.Focus()

                Case "UltraButton_Popust_SELECT"
                    StartOptions_Popust()

                Case "UltraButton_Popust_CLEAR"
                    txt_popust.Text = ""
                    lbl_popust_ID.Text = ""
                    txt_popust.Select()
                    txt_popust.Focus()

                Case "UltraButton_Napojnica_SELECT"
                    StartOptions_Napojnica()

                Case "UltraButton_Napojnica_CLEAR"
                    txt_napojnica.Text = ""
                    lbl_napojnica_ID.Text = ""
                    txt_napojnica.Select()
                    txt_napojnica.Focus()

                Case "UltraButton_Fiskalizacija_SELECT"
                    StartOptions_Fiskalizacija()

                Case "UltraButton_Fiskalizacija_CLEAR"
                    txt_fiskalizacija.Text = ""
                    lbl_fiskalizacija_ID.Text = ""
                    txt_fiskalizacija.Select()
                    txt_fiskalizacija.Focus()

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455020" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each date button toggles the dropdown of its own combo: it opens it when closed and closes
    ''' it when open.
    ''' </summary>
    Private Sub UltraButton_Dates_Click(sender As Object, e As EventArgs) Handles UltraButton_Date_Start.Click, UltraButton_Date_End.Click
        Try
            Dim sendObj As UltraButton = DirectCast(sender, UltraButton)

            Select Case sendObj.Name
                Case "UltraButton_Date_Start"

                    If UltraCalCombo_Datum_START.DroppedDown = True Then
                        UltraCalCombo_Datum_START.DroppedDown = False
                    Else
                        UltraCalCombo_Datum_START.DroppedDown = True
                    End If

                Case "UltraButton_Date_End"

                    If UltraCalCombo_Datum_END.DroppedDown = True Then
                        UltraCalCombo_Datum_END.DroppedDown = False
                    Else
                        UltraCalCombo_Datum_END.DroppedDown = True
                    End If

            End Select

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455021" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the employee filter from a picker. The employee list is loaded from the database only
    ''' while Djelatnici_LIST is Nothing; after that the cached list is reused, so later database
    ''' changes do not appear while the variable stays set.
    ''' </summary>
    Public Sub StartOptions_SelectDjelatnik()
        Try

            If IsNothing(Djelatnici_LIST) Then Djelatnici_LIST = var_DatabaseObject.DBase_Get_DJELATNIK_LISTA(True)

            Dim frm_getID As New frm_Pub_LIST_SELECT_MEDIUM

            ' The picker is told which list type it shows and then gets the list's data view.
            frm_getID.enum_FormSelectMedData = Enum_SelectListMedium.DJELATNICI
            frm_getID.SetData(Djelatnici_LIST.Lista_DView)
            frm_getID.ShowDialog()

            ' The label and the name box are overwritten only on OK. Cancelling the picker keeps
            ' the earlier selection.
            If frm_getID.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The picked row's ID cell is converted to Integer and stored as text in the
                ' hidden label. OK later reads it from there.
                lbl_djelatnik_ID.Text = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(frm_getID.sel_Row.Cells("dj_id_pk").Value))
                txt_djelatnik.Text = mod_convert_data_DB_To_APP_Get_TEXT(frm_getID.sel_Row.Cells("dj_name").Value)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly after its selection has been read.
            frm_getID.Dispose()

            ' Focus goes back to the employee name box whether or not a row was picked.
            txt_djelatnik.Select()
            txt_djelatnik.Select()

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455022" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the employee selection, but it uses the small picker and a DataTable cached
    ''' in NACIN_PLACANJAdtable.
    ''' </summary>
    Public Sub StartOptions_NaciniPlacanja()
        Try
            If IsNothing(NACIN_PLACANJAdtable) Then NACIN_PLACANJAdtable = var_DatabaseObject.DBase_Get_NACINI_PLACANJA(1)

            'kreiranje i ispis GUI-a

            Dim frm_getID As New frm_Pub_LIST_SELECT_SMALL
            frm_getID.enum_CurFormSelectListSmall = Enum_SelectListSmall.NACINI_PLACANJA
            frm_getID.SetData(NACIN_PLACANJAdtable)
            frm_getID.ShowDialog()

            If frm_getID.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The small picker exposes its choice through sel_SortByRow, not sel_Row as the
                ' medium picker does.
                Me.lbl_nacin_placanja_ID.Text = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(frm_getID.sel_SortByRow.Cells("np_id_pk").Value))
                Me.txt_placanje.Text = mod_convert_data_DB_To_APP_Get_TEXT(frm_getID.sel_SortByRow.Cells("np_name").Value)
            End If
            frm_getID.Dispose()

            Me.txt_placanje.Select()
            Me.txt_placanje.Select()

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455023" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same lazy-load-then-pick pattern for companies, cached in Tvrtke_LIST.
    ''' </summary>
    Public Sub StartOptions_Tvrtka()
        Try

            If IsNothing(Tvrtke_LIST) Then Tvrtke_LIST = var_DatabaseObject.DBase_Get_TVRTKE_LISTA(-1)

            Dim frm_getID As New frm_Pub_LIST_SELECT_MEDIUM
            frm_getID.enum_FormSelectMedData = Enum_SelectListMedium.TVRTKE
            frm_getID.SetData(Tvrtke_LIST.Lista_DView)
            frm_getID.ShowDialog()

            If frm_getID.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The company ID comes from tv_id_pk and the displayed name from tv_ime.
                Me.lbl_tvrtka_ID.Text = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(frm_getID.sel_Row.Cells("tv_id_pk").Value))
                Me.txt_tvrtka.Text = mod_convert_data_DB_To_APP_Get_TEXT(frm_getID.sel_Row.Cells("tv_ime").Value)
            End If
            frm_getID.Dispose()

            Me.txt_tvrtka.Select()
            Me.txt_tvrtka.Select()

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455024" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for persons, cached in Narucitelji_LIST. The result goes into the narucitelj
    ''' label and the person name box.
    ''' </summary>
    Public Sub StartOptions_Osoba()
        Try

            If IsNothing(Narucitelji_LIST) Then Narucitelji_LIST = var_DatabaseObject.DBase_Get_NARUCITELJI_LISTA(-1)

            Dim frm_getID As New frm_Pub_LIST_SELECT_MEDIUM
            frm_getID.enum_FormSelectMedData = Enum_SelectListMedium.NARUCITELJI
            frm_getID.SetData(Narucitelji_LIST.Lista_DView)
            frm_getID.ShowDialog()

            If frm_getID.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The ID comes from na_id_pk and the name from na_ime; OK reads both back into the
                ' NARUCITELJ fields.
                Me.lbl_narucitelj_ID.Text = CInt(mod_convert_data_DB_To_APP_Get_INTEGER(frm_getID.sel_Row.Cells("na_id_pk").Value))
                Me.txt_osoba.Text = mod_convert_data_DB_To_APP_Get_TEXT(frm_getID.sel_Row.Cells("na_ime").Value)
            End If
            frm_getID.Dispose()

            Me.txt_osoba.Select()
            Me.txt_osoba.Select()

        Catch ex As Exception
            mod_log_ErrorFileWrite("338455025" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
