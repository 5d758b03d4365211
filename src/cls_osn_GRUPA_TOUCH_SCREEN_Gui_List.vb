''' <summary>
''' Touch sučelje artikala blagajne: za svaku tablicu iz cls_osn_GRUPA_TOUCH_SCREEN_List.FullList_DSet
''' (top lista pa aktivne touch grupe) jedan cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item. Gumbi grupa slažu se u
''' v_Panel_TOUCH_GRUPE (GRUPE_PO_REDU u redu, var_Matrix_Touch_Groups_VERTICAL redova), a panel artikala
''' odabrane grupe prikazuje se u v_Panel_ARTIKLI. Klik na artikal prosljeđuje se kao
''' Event_Button_ARTIKAL_Clicked.
''' </summary>
Public Class cls_osn_GRUPA_TOUCH_SCREEN_Gui_List

    ''' <summary>
    ''' With six groups per row, 13 groups take three rows and the 14th group starts column 2 of row
    ''' 3.
    ''' </summary>
    Private Const GRUPE_PO_REDU As Integer = 6

    Public v_Panel_ARTIKLI As New Panel
    Public v_Panel_TOUCH_GRUPE As New Panel
    ''' <summary>
    ''' Stays 1 until the constructor finishes. Panel_Resize_TOUCH_GRUPE divides the panel height by
    ''' this value.
    ''' </summary>
    Public var_Matrix_Touch_Groups_VERTICAL As Integer = 1

    ''' <summary>
    ''' Holds one item per table, in table order. The index in this list sets the position of that
    ''' group's button.
    ''' </summary>
    Private v_Gui_Items As New List(Of cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item)

    Public Event Event_Button_ARTIKAL_Clicked(Artikal_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)

    Public Sub New(ByVal in_TouchArtikliObj As cls_osn_GRUPA_TOUCH_SCREEN_List)
        v_Panel_ARTIKLI.Dock = DockStyle.Fill
        v_Panel_ARTIKLI.BackColor = Color.Transparent
        v_Panel_TOUCH_GRUPE.Dock = DockStyle.Fill
        v_Panel_TOUCH_GRUPE.BackColor = Color.Transparent
        ' The handler is added before any items exist, so a resize that comes first exits at the
        ' Count = 0 check.
        AddHandler v_Panel_TOUCH_GRUPE.Resize, AddressOf Panel_Resize_TOUCH_GRUPE
        Try
            ' With Nothing, both panels stay empty and the row count stays 1.
            If in_TouchArtikliObj Is Nothing Then Exit Sub
            For Each grupa_DTable As DataTable In in_TouchArtikliObj.FullList_DSet.Tables
                Dim gui_Item As New cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item
                Dim grupa_TAG As New cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Grupa
                ' The group's ID, name and color index are read from the table's Namespace,
                ' TableName and DisplayExpression, so whatever fills FullList_DSet must store them
                ' there. A negative color index leaves the default color.
                grupa_TAG.ID = mod_convert_data_STRING_To_INTEGER(grupa_DTable.Namespace)
                grupa_TAG.Naziv = grupa_DTable.TableName
                grupa_TAG.Color_Index = mod_convert_data_STRING_To_INTEGER(grupa_DTable.DisplayExpression)

                gui_Item.v_Touch_Grupa_ID = grupa_TAG.ID
                gui_Item.v_Touch_Grupa_NAME = grupa_TAG.Naziv
                gui_Item.v_Button_TOUCH_GRUPA.Text = grupa_TAG.Naziv
                gui_Item.v_Button_TOUCH_GRUPA.Tag = grupa_TAG
                If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_GRUPE_USE_COLORS And grupa_TAG.Color_Index >= 0 Then
                    gui_Item.v_Button_TOUCH_GRUPA.Appearance.BackColor = mod_color_Get_COLOR_By_Index(CType(grupa_TAG.Color_Index, Enum_COLOR_INDEX))
                End If

                ' Top lista zadržava redoslijed prodaje; touch grupe redoslijed iz postavki (1 - redoslijed u grupi, 2 - naziv).
                Dim artikli_DView As New DataView(grupa_DTable)
                ' The table with ID -1 keeps the row order it came with. Any setting value other
                ' than 1 or 2 also leaves the rows unsorted.
                If grupa_TAG.ID <> -1 Then
                    Select Case varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_REDOSLIJED
                        Case 1 : artikli_DView.Sort = "gt_ar_order"
                        Case 2 : artikli_DView.Sort = "ar_naziv"
                    End Select
                End If

                Dim buttons As New List(Of Infragistics.Win.Misc.UltraButton)
                ' Buttons are created in the order of the view, so the sort chosen above decides
                ' the button order.
                For Each artikal_Row As DataRowView In artikli_DView
                    buttons.Add(Create_Button_ARTIKAL(artikal_Row))
                Next
                gui_Item.v_Button_Array_ARTIKLI = buttons.ToArray
                gui_Item.Insert_ARTIKLI_Into_PANEL()
                gui_Item.Add_Handler_Button_Click_ARTIKLI_ALL()
                ' Article clicks from the item are raised again from this list, and group clicks
                ' select that item.
                AddHandler gui_Item.Event_Button_ARTIKAL_Clicked, AddressOf Gui_Item_Button_ARTIKAL_Clicked
                AddHandler gui_Item.Event_Button_TOUCH_GRUPA_Clicked, AddressOf Gui_Item_Button_TOUCH_GRUPA_Clicked

                gui_Item.v_Panel_ARTIKLI.Dock = DockStyle.Fill
                ' Every item's panel fills v_Panel_ARTIKLI and starts hidden. Select_Gui_Item
                ' shows only one of them.
                gui_Item.v_Panel_ARTIKLI.Visible = False
                v_Panel_ARTIKLI.Controls.Add(gui_Item.v_Panel_ARTIKLI)
                v_Panel_TOUCH_GRUPE.Controls.Add(gui_Item.v_Button_TOUCH_GRUPA)
                v_Gui_Items.Add(gui_Item)
            Next
            ' The division is floating point before rounding up, so 13 groups give ceiling(2.17) =
            ' 3 rows. With no groups the count stays at 1.
            var_Matrix_Touch_Groups_VERTICAL = Math.Max(1, CInt(Math.Ceiling(v_Gui_Items.Count / GRUPE_PO_REDU)))
        Catch ex As Exception
            mod_log_ErrorFileWrite("120320" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Function Create_Button_ARTIKAL(ByVal in_Row As DataRowView) As Infragistics.Win.Misc.UltraButton
        Dim artikal_TAG As New cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal
        ' The article ID is kept as text in the tag.
        artikal_TAG.ID = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("ar_id_pk"))
        artikal_TAG.Sifra = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("ar_sifra"))
        artikal_TAG.Naziv = mod_convert_data_DB_To_APP_Get_TEXT(in_Row("ar_naziv"))
        artikal_TAG.Cijena = mod_convert_data_DB_To_APP_Get_DOUBLE(in_Row("ar_cijena_mpc_1"))
        artikal_TAG.Color_Index = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("ar_color_index"))
        artikal_TAG.Size_Index = mod_convert_data_DB_To_APP_Get_INTEGER(in_Row("ar_size_index"))

        Dim btn As New Infragistics.Win.Misc.UltraButton
        btn.AcceptsFocus = False
        btn.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
        btn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        btn.UseHotTracking = Infragistics.Win.DefaultableBoolean.False
        btn.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        btn.Appearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        btn.Text = artikal_TAG.Naziv
        ' The price goes on a second line with two decimals, so 12.5 shows as 12.50, using the
        ' current culture's separator.
        If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_DISPLAY_CIJENA Then btn.Text &= vbNewLine & artikal_TAG.Cijena.ToString("N2")
        If varConfig_TOUCH_GRUPE_ARTIKLI.varConfig_Touch_ARTIKLI_USE_COLORS_INDEX <> Enum_TOUCH_SCREEN_ARTIKLI_GROUP_COLOR_USING.OFF And artikal_TAG.Color_Index >= 0 Then
            btn.Appearance.BackColor = mod_color_Get_COLOR_By_Index(CType(artikal_TAG.Color_Index, Enum_COLOR_INDEX))
        End If
        ' The tag travels with the button and is the object passed on by
        ' Event_Button_ARTIKAL_Clicked.
        btn.Tag = artikal_TAG
        Return btn
    End Function

    Private Sub Gui_Item_Button_ARTIKAL_Clicked(ByVal Artikal_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal)
        RaiseEvent Event_Button_ARTIKAL_Clicked(Artikal_TAG)
    End Sub

    Private Sub Gui_Item_Button_TOUCH_GRUPA_Clicked(ByVal Touch_Grupa_TAG As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Grupa)
        Try
            For Each gui_Item As cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item In v_Gui_Items
                ' The group is matched by reference to the tag object set in the constructor, not
                ' by its ID.
                If gui_Item.v_Button_TOUCH_GRUPA.Tag Is Touch_Grupa_TAG Then Select_Gui_Item(gui_Item)
            Next
        Catch ex As Exception
            mod_log_ErrorFileWrite("120321" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Select_TAB_Touch_Grupa_FIRST()
        ' Does nothing when there are no groups.
        If v_Gui_Items.Count > 0 Then Select_Gui_Item(v_Gui_Items(0))
    End Sub

    ''' <summary>
    ''' Prikazuje panel artikala odabrane grupe; odabrani gumb grupe ima podebljan tekst.
    ''' </summary>
    Private Sub Select_Gui_Item(ByVal in_Gui_Item As cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item)
        For Each gui_Item As cls_osn_GRUPA_TOUCH_SCREEN_Gui_Item In v_Gui_Items
            Dim selected As Boolean = gui_Item Is in_Gui_Item
            gui_Item.v_Panel_ARTIKLI.Visible = selected
            If selected Then
                gui_Item.v_Button_TOUCH_GRUPA.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            Else
                gui_Item.v_Button_TOUCH_GRUPA.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
            End If
        Next
        ' Brings the panel of the selected group in front of the stacked panels that also fill
        ' v_Panel_ARTIKLI.
        in_Gui_Item.v_Panel_ARTIKLI.BringToFront()
        v_Panel_ARTIKLI.PerformLayout()
    End Sub

    Private Sub Panel_Resize_TOUCH_GRUPE(sender As Object, e As EventArgs)
        Try
            If v_Gui_Items.Count = 0 Then Exit Sub
            Dim margin As Integer = 3
            ' With fewer than six groups, the available columns are shared among them, so the
            ' buttons widen to fill the row.
            Dim stupaca As Integer = Math.Min(GRUPE_PO_REDU, v_Gui_Items.Count)
            ' For example, a width of 600 with six columns gives (600 - 21) / 6 = 96.5, which CInt
            ' rounds to even as 96.
            Dim sirina As Integer = CInt((v_Panel_TOUCH_GRUPE.Width - (stupaca + 1) * margin) / stupaca)
            Dim visina As Integer = CInt((v_Panel_TOUCH_GRUPE.Height - (var_Matrix_Touch_Groups_VERTICAL + 1) * margin) / var_Matrix_Touch_Groups_VERTICAL)
            For i As Integer = 0 To v_Gui_Items.Count - 1
                Dim stupac As Integer = i Mod GRUPE_PO_REDU
                Dim red As Integer = i \ GRUPE_PO_REDU
                ' Math.Max keeps the size at least 1 pixel when the panel is too small for the
                ' margins.
                v_Gui_Items(i).v_Button_TOUCH_GRUPA.Size = New Size(Math.Max(1, sirina), Math.Max(1, visina))
                ' With width 96, i = 7 lands in column 1 of row 1, so x = 3 + 1 * (96 + 3) = 102.
                v_Gui_Items(i).v_Button_TOUCH_GRUPA.Location = New Point(margin + stupac * (sirina + margin), margin + red * (visina + margin))
            Next
        Catch ex As Exception
            mod_log_ErrorFileWrite("120322" & vbNewLine & ex.ToString)
        End Try
    End Sub

End Class
