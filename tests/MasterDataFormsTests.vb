' Tests of the master-data pieces that work without the database: the KPD list of articles, the touch
' groups of an article and the cashier's touch panel built from the touch groups.
Imports System.Data
Imports System.Linq

''' <summary>
''' Builds the article, register, group and link tables in memory and hands them to the list classes
''' directly, so no database or server is involved.
''' </summary>
Public Class MasterDataFormsTests

    ''' <summary>
    ''' Six levels, each a code/name column pair, from the top level A_ down to the most detailed
    ''' col_00x00x00_. The register table below uses exactly these columns.
    ''' </summary>
    Private Shared ReadOnly KpdKolone() As String = {"A_SIFRA", "A_NAZIV", "col_00_SIFRA", "col_00_NAZIV", "col_00x0_SIFRA", "col_00x0_NAZIV",
                                                     "col_00x00_SIFRA", "col_00x00_NAZIV", "col_00x00x0_SIFRA", "col_00x00x0_NAZIV",
                                                     "col_00x00x00_SIFRA", "col_00x00x00_NAZIV"}

    ''' <summary>
    ''' Three articles: one with a code the register knows, one with a code it does not know, and
    ''' one with no code (DBNull).
    ''' </summary>
    Private Shared Function Artikli() As DataTable
        Dim t As New DataTable
        t.Columns.Add("ar_id_pk", GetType(Integer))
        t.Columns.Add("ar_naziv", GetType(String))
        t.Columns.Add("ar_kpd_sifra", GetType(String))
        t.Rows.Add(1, "Kava", "10.83.11")
        t.Rows.Add(2, "Čaj", "99.99.99")
        t.Rows.Add(3, "Sok", DBNull.Value)
        Return t
    End Function

    ''' <summary>
    ''' A single register row whose most detailed code, 10.83.11, matches article 1.
    ''' </summary>
    Private Shared Function Sifrarnik() As DataTable
        Dim t As New DataTable
        For Each c In KpdKolone
            t.Columns.Add(c, GetType(String))
        Next
        t.Rows.Add("C", "Prerađivačka industrija", "10", "Prehrambeni proizvodi", "10.8", "Ostali prehrambeni proizvodi",
                   "10.83", "Prerada čaja i kave", "10.83.1", "Kava i čaj", "10.83.11", "Kava, nepržena")
        Return t
    End Function

    ''' <summary>
    ''' Finds an article's row by ar_id_pk; indexing (0) throws when no row has that id.
    ''' </summary>
    Private Shared Function Red(l As cls_osn_ARTIKAL_KPD_List, id As Integer) As DataRow
        Return l.Artikli_KPD_Sifre_DTable.Select("ar_id_pk = " & id)(0)
    End Function

    ''' <summary>
    ''' Article 2's unknown code still counts as a code, so the counts are 2 with and 1 without.
    ''' Article 1 gets the names of all six levels, with KPD_FULL_INFO starting with the top code
    ''' and name joined by a space.
    ''' </summary>
    <Fact>
    Public Sub KpdList_JoinsTheSifrarnikAndCountsArticlesWithAndWithoutCode()
        Dim l As New cls_osn_ARTIKAL_KPD_List(Artikli(), Sifrarnik())
        l.Recalculate_COUNT()
        Assert.Equal(2, l.Var_Count_ARTIKLI_Sa_KPD_Sifrom)
        Assert.Equal(1, l.Var_Count_ARTIKLI_Bez_KPD_Sifre)
        Assert.Equal("Kava, nepržena", Red(l, 1)("col_00x00x00_NAZIV"))
        Assert.StartsWith("C Prerađivačka industrija", CStr(Red(l, 1)("KPD_FULL_INFO")))
        ' a code the sifrarnik does not know stays on the article, without names
        Assert.Equal("99.99.99", Red(l, 2)("ar_kpd_sifra"))
        Assert.True(IsDBNull(Red(l, 2)("col_00x00x00_NAZIV")))
    End Sub

    <Fact>
    Public Sub KpdList_NewCodeReplacesTheOldNamesAndTheCountsFollow()
        Dim l As New cls_osn_ARTIKAL_KPD_List(Artikli(), Sifrarnik())
        ' Clearing article 1's code wipes its names, and article 3 gets the known code with all
        ' its levels. The counts stay 2 and 1, now from articles 2 and 3 against article 1.
        l.Set_KPD_Info(Red(l, 1), "")
        l.Set_KPD_Info(Red(l, 3), "10.83.11")
        l.Recalculate_COUNT()
        Assert.True(IsDBNull(Red(l, 1)("KPD_FULL_INFO")))
        Assert.Equal("10.83.1", Red(l, 3)("col_00x00x0_SIFRA"))
        Assert.Equal(2, l.Var_Count_ARTIKLI_Sa_KPD_Sifrom)
        Assert.Equal(1, l.Var_Count_ARTIKLI_Bez_KPD_Sifre)
    End Sub

    <Fact>
    Public Sub KpdList_WithoutLoadedSifrarnik_KeepsTheArticleCodes()
        ' With no register, the view still holds all three articles and the counts come from
        ' ar_kpd_sifra alone; the name columns stay DBNull.
        Dim l As New cls_osn_ARTIKAL_KPD_List(Artikli(), Nothing)
        l.Recalculate_COUNT()
        Assert.Equal(3, l.Artikli_KPD_Sifre_DView.Count)
        Assert.Equal(2, l.Var_Count_ARTIKLI_Sa_KPD_Sifrom)
        Assert.True(IsDBNull(Red(l, 1)("col_00x00x00_NAZIV")))
    End Sub

    ''' <summary>
    ''' Three groups in order 1, 2, 3; color -1 on two of them and 3 on the second; the third group
    ''' is inactive.
    ''' </summary>
    Private Shared Function Grupe() As DataTable
        Dim t As New DataTable
        t.Columns.Add("gt_id_pk", GetType(Integer))
        t.Columns.Add("gt_name", GetType(String))
        t.Columns.Add("gt_order_index", GetType(Integer))
        t.Columns.Add("gt_color_index", GetType(Integer))
        t.Columns.Add("gt_active", GetType(Boolean))
        t.Rows.Add(1, "PIĆA", 1, -1, True)
        t.Rows.Add(2, "HRANA", 2, 3, True)
        t.Rows.Add(3, "STARO", 3, -1, False)
        Return t
    End Function

    ''' <summary>
    ''' Links of articles to groups: article 7 is in groups 1 and 3. In group 1, article 7 has order
    ''' 2 and article 8 has order 1.
    ''' </summary>
    Private Shared Function Veze() As DataTable
        Dim t As New DataTable
        For Each c In {"gt_id_pk", "ar_id_pk", "ar_color_index", "ar_size_index", "gt_ar_order"}
            t.Columns.Add(c, GetType(Integer))
        Next
        For Each c In {"gt_name", "ar_sifra", "ar_naziv", "ar_jmj"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Columns.Add("gt_active", GetType(Boolean))
        t.Columns.Add("ar_cijena_mpc_1", GetType(Double))
        ' Each array follows the column order built above: five integers, four strings, the active
        ' flag and the price.
        For Each r In {New Object() {1, 7, -1, 1, 2, "PIĆA", "A", "Pivo", "kom", True, 3.0}, New Object() {1, 8, -1, 1, 1, "PIĆA", "B", "Vino", "kom", True, 5.0},
                       New Object() {2, 9, -1, 1, 1, "HRANA", "C", "Tost", "kom", True, 2.5}, New Object() {3, 7, -1, 1, 1, "STARO", "A", "Pivo", "kom", False, 3.0}}
            t.Rows.Add(r)
        Next
        Return t
    End Function

    ''' <summary>
    ''' Article 7 gives groups 1 and 3 with their names. An unknown article id gives an empty table,
    ''' not Nothing, and group 1 has two linked articles.
    ''' </summary>
    <Fact>
    Public Sub TouchGroupsOfArticle_AreTheGroupsItIsLinkedTo()
        Dim l As New cls_osn_GRUPA_TOUCH_SCREEN_ARTIKLI_List With {.DTable_TOUCHSCREEN_GRUPE = Grupe(), .DTable_ARTIKLI = Veze()}
        Dim grupeArtikla As DataTable = l.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(7)
        Assert.Equal({1, 3}, grupeArtikla.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("gt_id_pk"))).ToArray)
        Assert.True(grupeArtikla.Columns.Contains("gt_name"))
        Assert.Equal(0, l.Get_TOUCHSCREEN_GRUPE_By_Artikal_ID(100).Rows.Count)
        Assert.Equal(2, l.Get_ARTIKLI_By_TouchGrupa_ID(1).Rows.Count)
    End Sub

    ''' <summary>Touch buttons take no focus, so PerformClick does nothing; a tap raises Click as OnClick does.</summary>
    Private Shared Sub Klik(btn As Control)
        ' OnClick is protected, so it is reached through reflection; it raises Click whether or
        ' not the button has focus.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(btn, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TouchPanel_ShowsActiveGroupsInTheirOrderAndPassesArticleClicksOn()
        ' The three touch settings globals are reset to their defaults, so the panel is built the
        ' same way whatever earlier tests left in them.
        varConfig_TOUCH_GRUPE_ARTIKLI = Init_Config_Default_TOUCH_GRUPE_ARTIKLI()
        varConfig_TOUCH_SCREEN_ARTIKLI_FONT = Init_Config_Default_TOUCH_SCREEN_ARTIKLI_FONT()
        varConfig_FILTIRANA_TOUCH_GRUPA = Init_Config_Default_FILTIRANA_TOUCH_GRUPA()
        Dim gui As New cls_osn_GRUPA_TOUCH_SCREEN_Gui_List(New cls_osn_GRUPA_TOUCH_SCREEN_List(Grupe(), Veze(), Nothing, Nothing))
        Dim clicked As String = Nothing
        AddHandler gui.Event_Button_ARTIKAL_Clicked, Sub(tag As cls_osn_GRUPA_TOUCH_SCREEN_Btn_Tag_Artikal) clicked = tag.Sifra
        Using frm As New Form With {.Size = New Size(800, 600)}
            ' The group strip is 40 pixels high for each row of group buttons the panel lays out.
            Dim grupePanel As New Panel With {.Dock = DockStyle.Top, .Height = 40 * gui.var_Matrix_Touch_Groups_VERTICAL}
            grupePanel.Controls.Add(gui.v_Panel_TOUCH_GRUPE)
            frm.Controls.Add(gui.v_Panel_ARTIKLI)
            frm.Controls.Add(grupePanel)
            ' The form is shown and messages are pumped, so the panels are laid out and the first
            ' group's page is selected before anything is read.
            frm.Show()
            gui.Select_TAB_Touch_Grupa_FIRST()
            Application.DoEvents()

            ' the inactive group STARO gets no button
            Assert.Equal({"PIĆA", "HRANA"}, gui.v_Panel_TOUCH_GRUPE.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray)
            ' Only the page of the selected group is visible among the children of the articles
            ' panel.
            Dim pica As Control = gui.v_Panel_ARTIKLI.Controls.Cast(Of Control).Single(Function(c) c.Visible)
            ' the articles follow the order set in the group (gt_ar_order), not the code
            Assert.Equal({"Vino", "Pivo"}, pica.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray)
            ' The first button is the article with order 1, whose code is "B".
            Klik(pica.Controls(0))
            Assert.Equal("B", clicked)

            ' The second group button switches the visible page to the second group's articles.
            Klik(gui.v_Panel_TOUCH_GRUPE.Controls(1))
            Application.DoEvents()
            Assert.Equal("Tost", gui.v_Panel_ARTIKLI.Controls.Cast(Of Control).Single(Function(c) c.Visible).Controls(0).Text)
            frm.Close()
        End Using
    End Sub

End Class
