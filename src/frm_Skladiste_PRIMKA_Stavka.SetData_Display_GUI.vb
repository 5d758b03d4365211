' Moves the values of a cls_sklad_PRIMKA_Stavka into the dialog's labels and text boxes, copies
' the edited values back, lets the user pick a PDV group from a list dialog, and applies skin
' styling to the controls. SetData has to run before UpdateCurrentObject, because it stores the
' object in CurrentObject, which UpdateCurrentObject then writes onto. SetData chooses a layout
' for the mode, fills each section, and finally calls Recalculate_ZADUZENJE and Recalculate_MARZA.
' UpdateCurrentObject reads editable values from text boxes and other values from labels, so those
' labels must be current when it is called. Every method catches its own exceptions and only logs
' them with a distinct code, so a failure stops the work part-way and the caller is not told.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_Skladiste_PRIMKA_Stavka
    Inherits Form

    '/// SET UP DATA
    Public Sub SetData(ByVal inObj As cls_sklad_PRIMKA_Stavka, ByVal ViewMode As Enum_DialogMode)
        ' From here on, any exception is only logged under 744008. For example, a null ArtikalObj
        ' stops filling at the Artikal section, and the later sections keep whatever they showed
        ' before.
        Try
            '/// SET data
            Me.CurrentObject = inObj

            '/// SET ENUM - Dialog Mode
            Me.enum_FormMode = ViewMode

            ' The layout is set before any values are written. VIEW_NEW shares the edit layout
            ' with VIEW_EDIT, and any other enum value leaves the controls as they were.
            Select Case enum_FormMode
                Case Enum_DialogMode.VIEW_READONLY
                    SetView_READ_ONLY()
                Case Enum_DialogMode.VIEW_EDIT
                    SetView_EDIT()
                Case Enum_DialogMode.VIEW_NEW
                    SetView_EDIT()
            End Select

            '################    ARTIKAL
            lbl_artikal_naziv.Text = Me.CurrentObject.ArtikalObj.naziv
            lbl_artikal_JMJ.Text = Me.CurrentObject.ArtikalObj.jmj
            lbl_artikal_grupa.Text = Me.CurrentObject.ArtikalObj.grupa_naziv

            '################################## NABAVA
            '#############  NAB PDV - GRUPA
            txt_nab_pdv_grupa.Text = Me.CurrentObject.Nab_PDV_Grupa_Name
            ' Most values are written to both an editable text box and a label of the same name,
            ' so both start equal. They can differ once the user edits the box, and
            ' UpdateCurrentObject later reads some fields from one and some from the other.
            lbl_nab_pdv_grupa.Text = Me.CurrentObject.Nab_PDV_Grupa_Name
            lbl_nab_pdv_ID.Text = Me.CurrentObject.Nab_PDV_Grupa_ID
            ' The format "####,##0.00" adds group separators and always shows two decimals in the
            ' current culture. For example, 1234.5 becomes 1,234.50 with en-US separators, and 0
            ' becomes 0.00.
            lbl_nab_pdv_postotak.Text = Me.CurrentObject.Nab_PDV_Grupa_Postotak.ToString("####,##0.00")

            '#############  NAB KOLICINA
            txt_nab_kolicina.Text = Me.CurrentObject.Nab_Kolicina.ToString("####,##0.0000")
            ' Quantity uses four decimals where the money amounts use two, so 2.5 shows as 2.5000.
            lbl_nab_kolicina.Text = Me.CurrentObject.Nab_Kolicina.ToString("####,##0.0000")

            '#############  NAB ZAVISNI TROSAK
            txt_nab_zavisni_trosak.Text = Me.CurrentObject.Nab_Zavisni_Trosak.ToString("####,##0.00")
            lbl_nab_zavisni_trosak.Text = Me.CurrentObject.Nab_Zavisni_Trosak.ToString("####,##0.00")

            '#############  NAB OSN VPC
            lbl_nab_osnovna_VPC.Text = Me.CurrentObject.Nab_Osnovna_VPC.ToString("####,##0.00")
            txt_nab_osnovna_VPC.Text = Me.CurrentObject.Nab_Osnovna_VPC.ToString("####,##0.00")

            '#############  NAB RABAT
            txt_nab_rabat.Text = Me.CurrentObject.Nab_Rabat.ToString("####,##0.00")
            lbl_nab_rabat.Text = Me.CurrentObject.Nab_Rabat.ToString("####,##0.00")

            '#############  NAB VPC
            txt_nab_VPC.Text = Me.CurrentObject.Nab_VPC.ToString("####,##0.00")
            lbl_nab_VPC.Text = Me.CurrentObject.Nab_VPC.ToString("####,##0.00")

            '#############  NAB MPC
            lbl_nab_MPC.Text = Me.CurrentObject.Nab_MPC.ToString("####,##0.00")


            ''################   UKUPNO
            lbl_tot_osnovica.Text = Me.CurrentObject.Ukupno_OSNOVICA.ToString("####,##0.00")
            txt_tot_osnovica.Text = Me.CurrentObject.Ukupno_OSNOVICA.ToString("####,##0.00")
            lbl_tot_pdv.Text = Me.CurrentObject.Ukupno_PDV.ToString("####,##0.00")
            txt_tot_ukupno.Text = Me.CurrentObject.Ukupno_UKUPNO.ToString("####,##0.00")
            lbl_tot_ukupno.Text = Me.CurrentObject.Ukupno_UKUPNO.ToString("####,##0.00")

            '############################### KALKULACIJA
            lbl_kalk_marza.Text = Me.CurrentObject.Kalk_Marza_Ukupno.ToString("####,##0.00")
            lbl_kalk_marza_po_jmj.Text = Me.CurrentObject.Kalk_Marza_PO_JMJ.ToString("####,##0.00")
            txt_kalk_marza_postotak.Text = Me.CurrentObject.Kalk_Marza_Percent.ToString("####,##0.00")
            lbl_kalk_marza_percent.Text = Me.CurrentObject.Kalk_Marza_Percent.ToString("####,##0.00")
            lbl_kalk_pdv_grupa.Text = Me.CurrentObject.Kalk_PDV_Grupa_Name
            lbl_kalk_pdv_ID.Text = Me.CurrentObject.Kalk_PDV_Grupa_ID
            lbl_kalk_pdv_postotak.Text = Me.CurrentObject.Kalk_PDV_Grupa_Postotak.ToString("####,##0.00")
            lbl_kalk_pov_naknada.Text = Me.CurrentObject.Kalk_Pov_Naknada.ToString("####,##0.00")
            lbl_kalk_VPC.Text = Me.CurrentObject.Kalk_VPC.ToString("####,##0.00")
            txt_kalk_VPC.Text = Me.CurrentObject.Kalk_VPC.ToString("####,##0.00")
            lbl_kalk_MPC.Text = Me.CurrentObject.Kalk_MPC.ToString("####,##0.00")
            txt_kalk_MPC.Text = Me.CurrentObject.Kalk_MPC.ToString("####,##0.00")

            ''''############################  OLD CENE
            lbl_old_pov_naknada.Text = Me.CurrentObject.Old_Pov_Naknada.ToString("####,##0.00")
            lbl_old_pdv_grupa.Text = Me.CurrentObject.Old_PDV_Grupa_Name
            lbl_old_pdv_ID.Text = Me.CurrentObject.Old_PDV_Grupa_ID
            lbl_old_pdv_postotak.Text = Me.CurrentObject.Old_PDV_Grupa_Postotak.ToString("####,##0.00")
            lbl_old_VPC.Text = Me.CurrentObject.Old_VPC.ToString("####,##0.00")
            lbl_old_MPC.Text = Me.CurrentObject.Old_MPC.ToString("####,##0.00")

            ''######################### ZADUZENJE
            lbl_zaduzenje_pov_naknada.Text = Me.CurrentObject.Zaduzenje_POV_NAK.ToString("####,##0.00")
            lbl_zaduzenje_VPC.Text = Me.CurrentObject.Zaduzenje_VPC.ToString("####,##0.00")
            lbl_zaduzenje_PDV.Text = Me.CurrentObject.Zaduzenje_PDV.ToString("####,##0.00")
            lbl_zaduzenje_MPC.Text = Me.CurrentObject.Zaduzenje_MPC.ToString("####,##0.00")

            '########################    IF NEW
            If enum_FormMode = Enum_DialogMode.VIEW_NEW Then
                ' For a new item, the kalk VPC and MPC boxes are overwritten with the already
                ' formatted old-price label text. A new line therefore starts from the previous
                ' prices instead of the object's Kalk_VPC and Kalk_MPC, while the kalk labels
                ' still show the object's values.
                txt_kalk_VPC.Text = lbl_old_VPC.Text
                txt_kalk_MPC.Text = lbl_old_MPC.Text
            End If

            '####### RECALCULATE
            Recalculate_ZADUZENJE()

            ' Both recalculations run last, so they see every field already filled, including the
            ' VIEW_NEW override above. They run in this fixed order: ZADUZENJE first, then MARZA.
            Recalculate_MARZA()
        Catch ex As Exception
            ' The numeric code identifies this method in the error file, and the full exception
            ' text follows on a new line.
            Call mod_log_ErrorFileWrite("744008" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses SetData by parsing the trimmed control texts back into CurrentObject through the
    ''' mod_convert_data helpers. The Artikal fields, Kalk_PDV_Grupa fields and Old_* fields are
    ''' never written back.
    ''' </summary>
    Public Sub UpdateCurrentObject()
        Try
            CurrentObject.Nab_PDV_Grupa_Name = txt_nab_pdv_grupa.Text.Trim
            ' The PDV group ID and percentage come from labels, which only SetData or the PDV
            ' picker set. Editing txt_nab_pdv_grupa by hand therefore changes the stored name but
            ' not the ID or the percentage.
            CurrentObject.Nab_PDV_Grupa_ID = mod_convert_data_STRING_To_INTEGER(lbl_nab_pdv_ID.Text.Trim)
            CurrentObject.Nab_PDV_Grupa_Postotak = mod_convert_data_STRING_To_DOUBLE(lbl_nab_pdv_postotak.Text.Trim)
            CurrentObject.Nab_Kolicina = mod_convert_data_STRING_To_DOUBLE(txt_nab_kolicina.Text.Trim)
            CurrentObject.Nab_Zavisni_Trosak = mod_convert_data_STRING_To_DOUBLE(txt_nab_zavisni_trosak.Text.Trim)
            CurrentObject.Nab_Osnovna_VPC = mod_convert_data_STRING_To_DOUBLE(txt_nab_osnovna_VPC.Text.Trim)
            CurrentObject.Nab_Rabat = mod_convert_data_STRING_To_DOUBLE(txt_nab_rabat.Text.Trim)
            CurrentObject.Nab_VPC = mod_convert_data_STRING_To_DOUBLE(txt_nab_VPC.Text.Trim)
            CurrentObject.Nab_MPC = mod_convert_data_STRING_To_DOUBLE(lbl_nab_MPC.Text.Trim)  'txt_nab_MPC ne postoji

            ' Osnovica and ukupno are taken from their text boxes, while Ukupno_PDV comes from its
            ' label, so an edited total is stored as typed.
            CurrentObject.Ukupno_OSNOVICA = mod_convert_data_STRING_To_DOUBLE(txt_tot_osnovica.Text.Trim)
            CurrentObject.Ukupno_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_tot_pdv.Text.Trim)
            CurrentObject.Ukupno_UKUPNO = mod_convert_data_STRING_To_DOUBLE(txt_tot_ukupno.Text.Trim)

            ' The pov naknada and the two marza amounts are read from labels, but the marza
            ' percentage and the kalk VPC and MPC come from text boxes, so user input wins for
            ' those three.
            CurrentObject.Kalk_Pov_Naknada = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_pov_naknada.Text.Trim)
            CurrentObject.Kalk_Marza_Ukupno = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_marza.Text.Trim)
            CurrentObject.Kalk_Marza_PO_JMJ = mod_convert_data_STRING_To_DOUBLE(lbl_kalk_marza_po_jmj.Text.Trim)
            CurrentObject.Kalk_Marza_Percent = mod_convert_data_STRING_To_DOUBLE(txt_kalk_marza_postotak.Text.Trim)
            CurrentObject.Kalk_VPC = mod_convert_data_STRING_To_DOUBLE(txt_kalk_VPC.Text.Trim)
            CurrentObject.Kalk_MPC = mod_convert_data_STRING_To_DOUBLE(txt_kalk_MPC.Text.Trim)

            ' All four zaduzenje values are read from labels, so they hold whatever the last
            ' recalculation displayed.
            CurrentObject.Zaduzenje_POV_NAK = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_pov_naknada.Text.Trim)
            CurrentObject.Zaduzenje_VPC = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_VPC.Text.Trim)
            CurrentObject.Zaduzenje_PDV = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_PDV.Text.Trim)
            CurrentObject.Zaduzenje_MPC = mod_convert_data_STRING_To_DOUBLE(lbl_zaduzenje_MPC.Text.Trim)

        Catch ex As Exception
            ' If one conversion throws, the properties assigned before it keep their new values
            ' and the rest keep their old ones, so the object can end up partly updated.
            Call mod_log_ErrorFileWrite("744009" & vbNewLine & ex.ToString)
        End Try
    End Sub

#Region "SELECT / VALIDATE   FUNCTIONS   GUI"
    ''' <summary>
    ''' Opens the PDV group list for the nabava section and applies the chosen group to the form.
    ''' </summary>
    Private Sub StartOption_Select_PDV_Grupa()
        Try
            txt_nab_pdv_grupa.Select()
            txt_nab_pdv_grupa.Focus()
            ' DoEvents processes pending window messages, so the focus change is painted before
            ' the modal list blocks the UI thread.
            Application.DoEvents()

            '####
            Using NewForm_Select_SMALL As New frm_Pub_LIST_SELECT_SMALL
            ' The list type is set before SetData receives GRUPE_PDV_dtable, so the small select
            ' form knows which kind of list it is showing.
            NewForm_Select_SMALL.enum_CurFormSelectListSmall = Enum_SelectListSmall.PDV_GRUPE
            NewForm_Select_SMALL.SetData(GRUPE_PDV_dtable)
            NewForm_Select_SMALL.ShowDialog()


            ' Only an OK result applies a selection. Cancel or close changes nothing, and the
            ' Using block disposes the dialog on every path.
            If NewForm_Select_SMALL.DialogResult = DialogResult.OK Then

                ' The row is read by the column names gpdv_id_pk, gpdv_name and gpdv_postotak. The
                ' integer ID is held as text because it only goes into a label.
                Dim x_pdv_id As String = mod_convert_data_DB_To_APP_Get_INTEGER(NewForm_Select_SMALL.sel_SortByRow.Cells("gpdv_id_pk").Value)
                Dim x_pdv_naziv As String = mod_convert_data_DB_To_APP_Get_TEXT(NewForm_Select_SMALL.sel_SortByRow.Cells("gpdv_name").Value)
                Dim x_pdv_postotak As Double = mod_convert_data_DB_To_APP_Get_DOUBLE(NewForm_Select_SMALL.sel_SortByRow.Cells("gpdv_postotak").Value)

                ' The match is checked by name, not ID. Picking the group already shown exits
                ' without recalculating, and Exit Sub still disposes the dialog through Using.
                If lbl_nab_pdv_grupa.Text = x_pdv_naziv Then
                    Exit Sub
                Else
                    lbl_nab_pdv_grupa.Text = x_pdv_naziv
                    txt_nab_pdv_grupa.Text = x_pdv_naziv
                    '  dodao Pekara
                    lbl_nab_pdv_ID.Text = x_pdv_id
                    ' Unlike SetData, the percentage here gets the default Double-to-String
                    ' conversion, so 25 appears as 25 rather than 25.00.
                    lbl_nab_pdv_postotak.Text = x_pdv_postotak
                End If

                ' The recalculation runs with the PDV text box as the source control, and only
                ' after a different group was applied.
                RecalculateAll_AfrerValidate(txt_nab_pdv_grupa)
            End If
            End Using

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("744010" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

#Region "DISPLAY GUI"
    ''' <summary>
    ''' Styles the form's background, labels, group boxes, text boxes and buttons through the shared
    ''' SET_GUI_FORMS helpers. It then shows one of two control sets, depending on the licensed
    ''' program type.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            ' The static caption labels are grouped by screen section, as the first digit of each
            ' name suggests.
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_1_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_1_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_1_3)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_3)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_4)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_5)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_6)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_2_7)


            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_3_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_3_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_3_3)


            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_3)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_4)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_5)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_6)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_4_7)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_5_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_5_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_5_3)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_5_5)

            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_1)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_2)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_3)
            Call SET_GUI_FORMS_LABEL_STATIC(Me.lblStat_6_4)

            '###########
            Call SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Artikal)
            ' Each section group box gets the same skin styling, so a new section needs its own
            ' call here.
            Call SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Nabava)
            Call SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Ukupno)
            Call SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Kalkulacija)
            Call SET_GUI_FORMS_GROUPBOX(Me.GroupBox_OldPrices)
            Call SET_GUI_FORMS_GROUPBOX(Me.GroupBox_Zaduzenja)

            '##############################
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_naziv)
            ' Value labels get the main label style, which sets them apart from the static
            ' captions above.
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_JMJ)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_artikal_grupa)

            '###############################
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_pdv_grupa)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_pdv_ID)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_pdv_postotak)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_kolicina)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_zavisni_trosak)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_osnovna_VPC)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_rabat)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_VPC)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nab_MPC)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_old_pov_naknada)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_old_pdv_grupa)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_old_pdv_ID)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_old_pdv_postotak)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_tot_osnovica)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_tot_pdv)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_tot_ukupno)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_pdv_grupa)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_pdv_ID)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_pdv_postotak)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_marza)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_marza_po_jmj)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_marza_percent)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_pov_naknada)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_VPC)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_kalk_MPC)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_old_VPC)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_old_MPC)

            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_pov_naknada)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_VPC)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_PDV)
            Call SET_GUI_FORMS_LABEL_MAIN(Me.lbl_zaduzenje_MPC)

            '#################
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nab_pdv_grupa)
            ' Every editable text box is given the lost-focus style at startup, so each one begins
            ' with the same look before the user enters a field.
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nab_kolicina)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nab_zavisni_trosak)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nab_osnovna_VPC)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nab_rabat)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_nab_VPC)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_tot_osnovica)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_tot_ukupno)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_kalk_marza_postotak)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_kalk_VPC)
            Call SET_GUI_FORMS_TEXTBOX_LOST_FOCUS(Me.txt_kalk_MPC)

            '#############
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_1)
            ' These labels show the function-key options and are only visible in PC mode.
            Call SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_options_2)


            '####    Buttons
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_nab_PDV_Select)
            ' Buttons are styled in every mode, even when the branch below hides them, so
            ' switching visibility needs no restyling.
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_nab_PDV_Clear)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Keyboard)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)

            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_OK)
            Call SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            ''##################################    GUI
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then
                '#####  PC
                Me.UltraButton_nab_PDV_Select.Visible = False
                ' In PC mode all seven on-screen buttons are hidden and the F-key option labels
                ' are shown, so keyboard shortcuts take the place of the buttons.
                Me.UltraButton_nab_PDV_Clear.Visible = False
                Me.UltraButton_OK.Visible = False
                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_Keyboard.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_up.Visible = False

                Me.lbl_F_options_1.Visible = True
                Me.lbl_F_options_2.Visible = True
            Else
                '#####  WORK
                Me.UltraButton_nab_PDV_Select.Visible = True
                ' Any program type other than PC is the reverse: the seven buttons are shown and
                ' the F-key labels are hidden. Exactly one of the two sets is visible.
                Me.UltraButton_nab_PDV_Clear.Visible = True
                Me.UltraButton_OK.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_Keyboard.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_up.Visible = True

                Me.lbl_F_options_1.Visible = False
                Me.lbl_F_options_2.Visible = False
            End If

        Catch ex As Exception
            ' A styling failure is only logged under 744011, so the form can open with some
            ' controls left unstyled.
            Call mod_log_ErrorFileWrite("744011" & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region

End Class
