' Rebuilds an inventory line item from a row of the main grid and styles and lays out the
' inventory item form. Get_Inventura_Item_By_Artikal_ID reads the grid row whose article id
' matches into a new cls_sklad_INVENTURA_Stavka. Display_GUI applies the shared mod_GUI_MAIN
' styling to labels, group boxes, the grid and buttons. It then picks a layout by program type:
' for PC the button panels are hidden and the grid fills the form; otherwise the buttons are
' shown. The two Resize handlers split the panel height or width among the buttons, with gaps of
' var_RazmakIzmedjuBotuna between them.
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_PUBLIC_VARIABLES
Imports BluePOSM.mod_CONVERT_DATA
Imports BluePOSM.mod_GUI_MAIN


Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid


Partial Public Class frm_Skladiste_INVENTURA_Item
    Inherits System.Windows.Forms.Form

#Region "INVENTURA_ITEM"

    ''' <summary>
    ''' Scans the grid rows in their current order and builds the item from the first row whose
    ''' is_ar_id_fk equals in_Artikal_ID. Every value is copied from the row's cells as stored, and
    ''' nothing is recalculated here. The result is Nothing when the grid is empty, no row matches,
    ''' or an exception occurs.
    ''' </summary>
    Public Function Get_Inventura_Item_By_Artikal_ID(in_Artikal_ID As Integer) As cls_sklad_INVENTURA_Stavka
        Try
            Dim Inventura_Item As cls_sklad_INVENTURA_Stavka = Nothing
            Dim Artikal_Item As cls_osn_ARTIKAL_Item = Nothing
            Dim ar_id As Integer
            Dim ar_naziv As String
            Dim ar_jmj As String
            Dim ga_name As String
            Dim ar_grupa_fk As Integer

            ' If the grid is sorted, a different row can come first, so with duplicate article ids
            ' the row returned depends on the current sort order.
            For Each Datarowview As Infragistics.Win.UltraWinGrid.UltraGridRow In UltraGrid_Main.Rows

                ar_id = mod_convert_data_DB_To_APP_Get_INTEGER(Datarowview.Cells("is_ar_id_fk").Value)
                ar_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("ar_naziv").Value)
                ar_jmj = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("ar_jmj").Value)
                ga_name = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("ga_name").Value)
                ar_grupa_fk = mod_convert_data_DB_To_APP_Get_INTEGER(Datarowview.Cells("ar_grupa_fk").Value)


                ' The match test uses the converted value of is_ar_id_fk, the same cell that is
                ' later stored in Artikal_Item.ID.
                If ar_id = in_Artikal_ID Then

                    ' The article part is built first because the line item constructor takes it
                    ' as an argument.
                    Artikal_Item = New cls_osn_ARTIKAL_Item
                    Artikal_Item.ID = mod_convert_data_DB_To_APP_Get_INTEGER(Datarowview.Cells("is_ar_id_fk").Value)
                    Artikal_Item.naziv = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("ar_naziv").Value)
                    Artikal_Item.jmj = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("ar_jmj").Value)
                    Artikal_Item.grupa_naziv = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("ga_name").Value)
                    Artikal_Item.grupa_id = mod_convert_data_DB_To_APP_Get_INTEGER(Datarowview.Cells("ar_grupa_fk").Value)

                    Inventura_Item = New cls_sklad_INVENTURA_Stavka(Artikal_Item)

                    ' Stores the line's own primary key (is_id_pk), which is separate from the
                    ' article id used for the lookup.
                    Inventura_Item.ID = mod_convert_data_DB_To_APP_Get_INTEGER(Datarowview.Cells("is_id_pk").Value)
                    ' The register quantity, the counted quantity and their difference are read as
                    ' three separate cells. The difference is not derived from the other two, so
                    ' it keeps whatever value the grid row holds.
                    Inventura_Item.Kol_Kolicina_Blagajna = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_kol_blagajna").Value)
                    Inventura_Item.Kol_Kolicina_Skladiste = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_kol_zatecena").Value)
                    Inventura_Item.Kol_Kolicina_Razlika = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_kol_razlika").Value)

                    ' Unit prices and tax data for the line: average purchase net price, net
                    ' price, the tax id, name and percentage, and then the retail price.
                    Inventura_Item.Pros_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_pros_nab_vpc").Value)
                    Inventura_Item.VPC = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_vpc").Value)

                    Inventura_Item.PDV_ID = mod_convert_data_DB_To_APP_Get_INTEGER(Datarowview.Cells("is_pdv_id_fk").Value)
                    Inventura_Item.PDV_name = mod_convert_data_DB_To_APP_Get_TEXT(Datarowview.Cells("gpdv_name").Value)
                    Inventura_Item.PDV_postotak = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("gpdv_postotak").Value)

                    Inventura_Item.MPC = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_mpc").Value)

                    ' Column names do not match the property names one to one. TOT_vpc comes from
                    ' is_tot_osnovica and TOT_mpc from is_tot_ukupno, and the ZAT_ group below
                    ' follows the same pattern with the is_zat_ columns.
                    Inventura_Item.pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_pov_naknada").Value)
                    Inventura_Item.TOT_pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_tot_pov_naknada").Value)
                    Inventura_Item.TOT_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_tot_pros_nab_vpc").Value)
                    Inventura_Item.TOT_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_tot_osnovica").Value)
                    Inventura_Item.TOT_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_tot_pdv").Value)
                    Inventura_Item.TOT_mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_tot_ukupno").Value)

                    ' The ZAT_ properties are filled from the is_zat_* cells, while the TOT_
                    ' properties above come from the is_tot_* cells. The two sets are kept apart.
                    Inventura_Item.ZAT_pov_nak = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_zat_pov_naknada").Value)
                    Inventura_Item.ZAT_nab_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_zat_tot_pros_nab_vpc").Value)
                    Inventura_Item.ZAT_vpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_zat_osnovica").Value)
                    Inventura_Item.ZAT_pdv = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_zat_pdv").Value)
                    Inventura_Item.ZAT_mpc = mod_convert_data_DB_To_APP_Get_DOUBLE(Datarowview.Cells("is_zat_ukupno").Value)


                    ' Stops at the first match, so later rows with the same article id are never
                    ' read.
                    Exit For
                End If

            Next

            Return Inventura_Item

        Catch ex As Exception
            ' The error is shown in a modal dialog before it is logged. The caller then gets
            ' Nothing, the same result as when no row matches.
            Dim frmMessage As New frm_Pub_MESSAGEBOX(ex.ToString, Enum_MessageBox.MSG_ERROR)
            frmMessage.ShowDialog()
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("21446734317" & vbNewLine & ex.ToString)
            Return Nothing
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Runs the styling calls first and the visibility switch after them. If a styling call throws,
    ''' the remaining calls and the layout switch are skipped and the error is only written to the
    ''' log.
    ''' </summary>
    Private Sub Display_GUI()
        Try
            ' The form background comes from the shared ObjSkin_FORMS skin object, while the
            ' controls are styled through the mod_GUI_MAIN helpers.
            Me.BackColor = ObjSkin_FORMS.Form_BackColor


            '------------------------------
            'GROUPBOX_SUMA
            mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.gbox_zateceno_total)
            mod_GUI_MAIN.SET_GUI_FORMS_GROUPBOX(Me.gbox_razlika_total)

            '------------------------------
            'LABELS
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_main)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_SORTBY(Me.lbl_sortBy)


            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_2)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_3)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_7)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_8)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_9)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_10)


            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_12)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_13)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_14)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_15)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_16)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_17)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_18)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_STATIC(Me.lbl_Stat_19)


            ' These four static labels get the headline style rather than the static style used
            ' for the other lbl_Stat_ labels above.
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Stat_30)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Stat_31)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Stat_32)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_HEADLINE(Me.lbl_Stat_33)


            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_broj)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_nadnevak)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_napomena)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Count_POVRATNA_NAKNADA)

            ' Labels for the purchase-side amounts use the description style, while the
            ' charge-side labels next to them use the main style.
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Razlika_Nabava_OSNOVICA)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Razlika_Nabava_PDV)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Razlika_Nabava_UKUPNO)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Razlika_Zaduzenje_OSNOVICA)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Razlika_Zaduzenje_PDV)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Razlika_Zaduzenje_UKUPNO)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_DESCRIPTION(Me.lbl_Zateceno_Nabava_OSNOVICA)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zateceno_POVRATNA_NAKNADA)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zateceno_Zaduzenje_OSNOVICA)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zateceno_Zaduzenje_PDV)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_MAIN(Me.lbl_Zateceno_Zaduzenje_UKUPNO)

            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_1)
            mod_GUI_MAIN.SET_GUI_FORMS_LABEL_F_OPTIONS(Me.lbl_F_opt_2)
            '------------------------------
            'GRID
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_GRID(Me.UltraGrid_Main)

            '------------------------------
            'NAVIGATIONS BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Prikaz)

            '------------------------------
            'TOP NAVIGATION BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_PonistiInventuru)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_KnjizenjeInventure)


            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Redoslijed)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_GrupniUpisStavke)

            '------------------------------
            'BOTTOM NAVIGATION BUTTONS
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_UpisStavke)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_IzmjenaStavke)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_BrisanjeStavke)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_DefinicijaZaglavlja)


            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Tisak)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_Cancel)

            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_up)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_down)
            mod_GUI_MAIN.SET_GUI_FORMS_ULTRA_BUTTON(Me.UltraButton_page_down)


            ' The program type comes from the licence configuration. PC gets the layout without
            ' the side and bottom button panels; every other type gets the full button set.
            If varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC Then


                Me.Panel_Buttons_UpDown.Visible = False
                Me.Panel_Bottom_Buttons.Visible = False

                ' Filling the form lets the grid take over the space freed by the hidden panels.
                Me.UltraGrid_Main.Dock = DockStyle.Fill

                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_Prikaz.Visible = False

                Me.UltraButton_PonistiInventuru.Visible = False
                Me.UltraButton_KnjizenjeInventure.Visible = False

                Me.UltraButton_Redoslijed.Visible = False
                Me.UltraButton_GrupniUpisStavke.Visible = False

                Me.UltraButton_UpisStavke.Visible = False
                Me.UltraButton_IzmjenaStavke.Visible = False
                Me.UltraButton_BrisanjeStavke.Visible = False
                Me.UltraButton_DefinicijaZaglavlja.Visible = False

                Me.UltraButton_Tisak.Visible = False

                Me.UltraButton_Cancel.Visible = False

                Me.UltraButton_page_up.Visible = False
                Me.UltraButton_up.Visible = False
                Me.UltraButton_down.Visible = False
                Me.UltraButton_page_down.Visible = False

                ' In the PC layout the function-key option labels are shown instead of the
                ' buttons. The Else branch does the opposite.
                Me.lbl_F_opt_1.Visible = True
                Me.lbl_F_opt_2.Visible = True

            Else

                ' This branch sets only the visibility of buttons and labels. The panels'
                ' visibility and the grid's docking keep whatever state they already have.
                Me.UltraButton_PonistiInventuru.Visible = True
                Me.UltraButton_KnjizenjeInventure.Visible = True
                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_Prikaz.Visible = True 'True

                Me.UltraButton_Redoslijed.Visible = True
                Me.UltraButton_GrupniUpisStavke.Visible = True

                Me.UltraButton_UpisStavke.Visible = True
                Me.UltraButton_IzmjenaStavke.Visible = True
                Me.UltraButton_BrisanjeStavke.Visible = True
                Me.UltraButton_DefinicijaZaglavlja.Visible = True

                Me.UltraButton_Tisak.Visible = True
                Me.UltraButton_Cancel.Visible = True

                Me.UltraButton_page_up.Visible = True
                Me.UltraButton_up.Visible = True
                Me.UltraButton_down.Visible = True
                Me.UltraButton_page_down.Visible = True


                Me.lbl_F_opt_1.Visible = False
                Me.lbl_F_opt_2.Visible = False

            End If



        Catch ex As Exception
            ' A failure here is only logged, with no dialog, so the form still opens with partial
            ' styling.
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550007" & vbNewLine & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Splits the panel height into four buttons stacked from the top, with equal gaps between
    ''' them. For example, a height of 400 with a gap of 5 gives (400-15)/4 = 96.25, which CInt
    ''' rounds to 96. The buttons then start at Y = 0, 101, 202 and 303.
    ''' </summary>
    Private Sub Panel_Buttons_UpDown_Resize(sender As Object, e As EventArgs) Handles Panel_Buttons_UpDown.Resize

        Try

            Dim Potreban_Broj_gumba As Integer = 4
            Dim VisinaPanela As Integer = Panel_Buttons_UpDown.Height

            ' CInt rounds to the nearest integer rather than truncating, so the shared height can
            ' round up. For example, a height of 402 gives 96.75, which rounds to 97.
            Dim VisinaGumba As Integer = CInt((VisinaPanela - (Potreban_Broj_gumba - 1) * var_RazmakIzmedjuBotuna) / Potreban_Broj_gumba)

            Me.UltraButton_page_up.Height = VisinaGumba
            Me.UltraButton_up.Height = VisinaGumba
            Me.UltraButton_down.Height = VisinaGumba
            Me.UltraButton_page_down.Height = VisinaGumba

            Me.UltraButton_page_up.Location = New Point(Me.UltraButton_page_up.Location.X, 0)
            Me.UltraButton_up.Location = New Point(Me.UltraButton_up.Location.X, VisinaGumba + var_RazmakIzmedjuBotuna)
            Me.UltraButton_down.Location = New Point(Me.UltraButton_down.Location.X, 2 * VisinaGumba + 2 * var_RazmakIzmedjuBotuna)
            Me.UltraButton_page_down.Location = New Point(Me.UltraButton_page_down.Location.X, 3 * VisinaGumba + 3 * var_RazmakIzmedjuBotuna)
            ' The last button's height is recomputed to reach the panel's bottom edge and absorb
            ' the rounding. With height 400 it becomes 97; with height 402 the buttons start at Y
            ' = 306, so it becomes 96.
            Me.UltraButton_page_down.Height = VisinaPanela - Me.UltraButton_page_down.Location.Y

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550008" & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Picks the bottom layout from the form mode. Only VIEW_READONLY uses the read-only layout,
    ''' and every other mode goes to Panel_Bottom_Buttons_Resize_EDIT.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize(sender As Object, e As EventArgs) Handles Panel_Bottom_Buttons.Resize

        Try
            Select Case enum_FormMode
                Case Is = Enum_DialogMode.VIEW_READONLY

                    Call Panel_Bottom_Buttons_Resize_READ_ONLY()

                Case Else

                    Call Panel_Bottom_Buttons_Resize_EDIT()

            End Select

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("212344550009" & vbNewLine & ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Divides the width into five equal slots but sizes and places only four buttons, starting at
    ''' the second slot, so the first slot's area is not touched here. For example, a width of 500
    ''' with a gap of 10 gives (500-40)/5 = 92, and the buttons are placed at X = 102, 204, 306 and
    ''' 408.
    ''' </summary>
    Private Sub Panel_Bottom_Buttons_Resize_READ_ONLY()

        Try

            Dim Potreban_Broj_gumba As Integer = 5
            Dim Sirina_Panela As Integer = Panel_Bottom_Buttons.Width

            Dim Button_Width As Integer = CInt((Sirina_Panela - (Potreban_Broj_gumba - 1) * var_RazmakIzmedjuBotuna) / Potreban_Broj_gumba)


            Me.UltraButton_Redoslijed.Width = Button_Width
            Me.UltraButton_Prikaz.Width = Button_Width
            Me.UltraButton_Tisak.Width = Button_Width
            Me.UltraButton_Cancel.Width = Button_Width

            ' Only the X position changes; each button keeps the Y position it already has.
            Me.UltraButton_Redoslijed.Location = New Point(Button_Width + var_RazmakIzmedjuBotuna, Me.UltraButton_Redoslijed.Location.Y)
            Me.UltraButton_Prikaz.Location = New Point(2 * Button_Width + 2 * var_RazmakIzmedjuBotuna, Me.UltraButton_Prikaz.Location.Y)

            Me.UltraButton_Tisak.Location = New Point(3 * Button_Width + 3 * var_RazmakIzmedjuBotuna, Me.UltraButton_Tisak.Location.Y)
            Me.UltraButton_Cancel.Location = New Point(4 * Button_Width + 4 * var_RazmakIzmedjuBotuna, Me.UltraButton_Cancel.Location.Y)


            ' The last button is stretched to the panel's right edge so rounding leaves no gap. In
            ' the example above its width is 500 - 408 = 92.
            Me.UltraButton_Cancel.Width = Sirina_Panela - Me.UltraButton_Cancel.Location.X

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("25746789" & vbNewLine & ex.ToString)
        End Try


    End Sub
End Class
