''' <summary>
''' Turns a numeric skin index into complete colour sets for the application's user controls and
''' forms. Each public entry point asks GetSkin_CONFIG_MAIN for one of five hard-coded base palettes
''' of seven colours, then passes that palette to a builder that derives every themed property from
''' those colours. Most derived values come from the mod_color_get_Color_DARKER and
''' mod_color_get_Color_LIGHTER helpers, called with a step between 1 and 5. Nothing is cached or
''' shared between calls: every request builds a new palette and a new result object, so the two
''' entry points can be called in any order and any number of times.
''' </summary>
Module mod_COLORS_SKINS


  ''' <summary>
  ''' Entry point for the user-control skin. It resolves the index to a base palette and hands it to
  ''' GetSkin_API_UC_Main. An index outside 1 to 5 still produces a fully populated skin, because
  ''' the lookup falls back to palette 1. Each call returns a new cls_skins_USER_CONTROLS instance.
  ''' </summary>
  Public Function mod_skin_colors_GetSkin_UC_Main(ByVal inIndex As Integer) As cls_skins_USER_CONTROLS

    ' The palette is built here and not kept. Calling this function and
    ' mod_skin_colors_GetSkin_Forms with the same index builds an equal palette twice, because the
    ' palette functions only assign constant colours.
    Dim pom_obj As cls_skins_CONFIG = GetSkin_CONFIG_MAIN(inIndex)
    Dim pom_obj2 As cls_skins_USER_CONTROLS = GetSkin_API_UC_Main(pom_obj)

    Return pom_obj2

  End Function

  ''' <summary>
  ''' Entry point for the form skin, with the same lookup and fallback as
  ''' mod_skin_colors_GetSkin_UC_Main. The palette goes to GetSkin_API_Forms instead, so
  ''' var_Color_Button_FORMS reaches only this skin, while var_Color_Button_ARTIKLI and
  ''' var_Color_Button_LOGIN reach only the user-control skin.
  ''' </summary>
  Public Function mod_skin_colors_GetSkin_Forms(ByVal inIndex As Integer) As cls_skins_FORMS

    Dim pom_obj As cls_skins_CONFIG = GetSkin_CONFIG_MAIN(inIndex)
    Dim pom_obj2 As cls_skins_FORMS = GetSkin_API_Forms(pom_obj)

    Return pom_obj2

  End Function


  'MAIN CONFIG OBJ ------------------------------------------------
  Private Function GetSkin_CONFIG_MAIN(ByVal in_index As Integer) As cls_skins_CONFIG

    ' Maps a skin index to its base palette. Only the values 1 to 5 select a palette of their own.
    ' Anything else, such as 0, a negative number or 6, takes Case Else and gets palette 1, so
    ' p_obj is assigned on every path before the Return. A sixth skin needs a new GetSkin_CONFIG_n
    ' function and a matching Case here; otherwise index 6 keeps resolving to palette 1.
    Dim p_obj As cls_skins_CONFIG

    Select Case in_index
      Case 1
        p_obj = GetSkin_CONFIG_1()
      Case 2
        p_obj = GetSkin_CONFIG_2()
      Case 3
        p_obj = GetSkin_CONFIG_3()
      Case 4
        p_obj = GetSkin_CONFIG_4()
      Case 5
        p_obj = GetSkin_CONFIG_5()
      Case Else
        ' Example: an index of 7 lands here and produces exactly the same palette as index 1.
        p_obj = GetSkin_CONFIG_1()
    End Select

    Return p_obj


  End Function
  ''' <summary>
  ''' Palette 1. Each palette function sets the same seven colours on a new cls_skins_CONFIG. Those
  ''' seven fields are the only inputs the two builders read, so a new palette must set all of them,
  ''' or the builders will derive from whatever the unset fields hold.
  ''' </summary>
  Private Function GetSkin_CONFIG_1() As cls_skins_CONFIG

    Dim p_new As New cls_skins_CONFIG

    ' var_Color_Full_MAIN is the colour most properties derive from in both builders, covering
    ' backgrounds, text, grids, buttons, calendars and charts. The inner CType to Byte holds each
    ' literal to 0 to 255 at compile time, because a constant outside that range is not
    ' representable as Byte. The outer CType gives FromArgb the Integer it expects. FromArgb with
    ' three arguments makes an opaque colour with alpha 255.
    p_new.var_Color_Full_MAIN = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(229, Byte), Integer))

    ' The error colour is Color.Red in all five palettes. Both builders use it unchanged for error
    ' text, and pass it to the helpers for selected-row backgrounds and the focused-disabled admin
    ' button.
    p_new.var_Color_Label_ERROR = System.Drawing.Color.Red
    ' The OK colour feeds OK text in both skins and the selected OK row of the form skin's
    ' selection grid. Palettes 2 to 5 use SpringGreen here instead of LimeGreen.
    p_new.var_Color_Label_OK = System.Drawing.Color.LimeGreen
    ' var_Color_Label_ADD is the accent colour. It is used unchanged for the F_Options and Popust
    ' labels, the Grid_PC selected-row text, the touch group button text and the calendar header
    ' text. It is also the base for the cell-selection, active group button and pressed
    ' MainDjelatnik shades.
    p_new.var_Color_Label_ADD = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(44, Byte), Integer))

    ' Each of the three button colours feeds one button family only. ARTIKLI drives the
    ' Btn_Artikli_* values and LOGIN the Btn_VK_uc_* values of the user-control skin, while FORMS
    ' drives the Btn_* values of the form skin.
    p_new.var_Color_Button_ARTIKLI = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(118, Byte), Integer))
    ' Palettes 1 to 4 all set LOGIN to (120,120,120), so the user-control VK buttons look the same
    ' in those four skins.
    p_new.var_Color_Button_LOGIN = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
    p_new.var_Color_Button_FORMS = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(248, Byte), Integer))

    Return p_new

  End Function
  ''' <summary>
  ''' Palette 2 sets the same seven fields as palette 1 with different values.
  ''' </summary>
  Private Function GetSkin_CONFIG_2() As cls_skins_CONFIG

    Dim p_new As New cls_skins_CONFIG

    p_new.var_Color_Full_MAIN = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(38, Byte), Integer))

    p_new.var_Color_Label_ERROR = System.Drawing.Color.Red
    p_new.var_Color_Label_OK = System.Drawing.Color.SpringGreen
    p_new.var_Color_Label_ADD = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(228, Byte), Integer))

    p_new.var_Color_Button_ARTIKLI = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(234, Byte), Integer))
    p_new.var_Color_Button_LOGIN = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
    p_new.var_Color_Button_FORMS = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(108, Byte), Integer))

    Return p_new

  End Function
  ''' <summary>
  ''' Palette 3 is the only one that uses a named colour, Gold, for the accent rather than an RGB
  ''' literal.
  ''' </summary>
  Private Function GetSkin_CONFIG_3() As cls_skins_CONFIG

    Dim p_new As New cls_skins_CONFIG

    p_new.var_Color_Full_MAIN = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))

    p_new.var_Color_Label_ERROR = System.Drawing.Color.Red
    p_new.var_Color_Label_OK = System.Drawing.Color.SpringGreen
    p_new.var_Color_Label_ADD = System.Drawing.Color.Gold

    p_new.var_Color_Button_ARTIKLI = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(82, Byte), Integer))
    p_new.var_Color_Button_LOGIN = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
    p_new.var_Color_Button_FORMS = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(159, Byte), Integer))

    Return p_new

  End Function
  ''' <summary>
  ''' Palette 4 keeps the shared error, OK and LOGIN values and changes only the main, accent,
  ''' ARTIKLI and FORMS colours.
  ''' </summary>
  Private Function GetSkin_CONFIG_4() As cls_skins_CONFIG

    Dim p_new As New cls_skins_CONFIG

    p_new.var_Color_Full_MAIN = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(172, Byte), Integer))

    p_new.var_Color_Label_ERROR = System.Drawing.Color.Red
    p_new.var_Color_Label_OK = System.Drawing.Color.SpringGreen
    p_new.var_Color_Label_ADD = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(50, Byte), Integer))

    p_new.var_Color_Button_ARTIKLI = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(87, Byte), Integer))
    p_new.var_Color_Button_LOGIN = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
    p_new.var_Color_Button_FORMS = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(79, Byte), Integer))

    Return p_new

  End Function
  ''' <summary>
  ''' Palette 5 is the only palette whose LOGIN colour differs from (120,120,120).
  ''' </summary>
  Private Function GetSkin_CONFIG_5() As cls_skins_CONFIG

    Dim p_new As New cls_skins_CONFIG

    p_new.var_Color_Full_MAIN = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))

    p_new.var_Color_Label_ERROR = System.Drawing.Color.Red
    p_new.var_Color_Label_OK = System.Drawing.Color.SpringGreen
    p_new.var_Color_Label_ADD = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(79, Byte), Integer))

    p_new.var_Color_Button_ARTIKLI = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(197, Byte), Integer))
    p_new.var_Color_Button_LOGIN = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(73, Byte), Integer))
    ' That (120,120,120) value appears here as the FORMS button colour instead. In this skin, form
    ' buttons take the value that user-control VK buttons get in palettes 1 to 4.
    p_new.var_Color_Button_FORMS = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))

    Return p_new

  End Function


  'VK var.btnMAIN_USER_CONTROL ------------------------------------------------
  Private Function GetSkin_API_UC_Main(ByVal inObj As cls_skins_CONFIG) As cls_skins_USER_CONTROLS

    ' Builds the user-control skin from a palette. It reads only the seven palette fields and
    ' never assigns to inObj. Each property gets one of three things: a palette colour unchanged,
    ' Color.Transparent, or a single helper call with a step from 1 to 5. Many properties share
    ' one expression. For example, DARKER(main, 4) feeds Main_Panel_BackColor_2,
    ' Main_Panel2_BackColor_2, Grid_ColHeaderBackColor and Grid_RowSelectedBackColor, so changing
    ' only one of them breaks that match.
    Dim p_obj As New cls_skins_USER_CONTROLS

    ' The main panel pair uses the same base with darker steps 1 and 4. The second panel keeps the
    ' step-4 colour but replaces its first colour with Transparent.
    p_obj.Main_Panel_BackColor_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Main_Panel_BackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)

    p_obj.Main_Panel2_BackColor_1 = System.Drawing.Color.Transparent
    p_obj.Main_Panel2_BackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)

    ' Label text uses lighter steps 5, 3, 2 and 1 for Main, Static, Static_2 and Static_3
    ' respectively, so the numbered variants are graded only by step on one base.
    p_obj.Labels_ForeColor_Main = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Labels_ForeColor_Static = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Labels_ForeColor_Static_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Labels_ForeColor_Static_3 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Labels_ForeColor_F_Options = inObj.var_Color_Label_ADD
    p_obj.Labels_ForeColor_Popust = inObj.var_Color_Label_ADD
    p_obj.Labels_ForeColor_Error = inObj.var_Color_Label_ERROR
    p_obj.Labels_ForeColor_OK = inObj.var_Color_Label_OK

    ' Plain grid rows use lighter steps 4 and 3 for normal and alternate backgrounds, both with
    ' darker-5 text. The selected row reverses the helpers, with a darker-4 background and
    ' lighter-5 text.
    p_obj.Grid_Color = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Grid_ColHeaderBackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Grid_ColHeaderForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Grid_RowBackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Grid_RowForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Grid_RowAlterBackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Grid_RowAlterForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Grid_RowSelectedBackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Grid_RowSelectedForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Grid_Scroolbar_ForeColor = inObj.var_Color_Full_MAIN

    ' In the Grid_PC_* group, the plain row background, the panel pair and the first colour of
    ' both selected-row pairs are Transparent. Colour comes only from the _2 values, the headers
    ' and the cell-selection pair. The cell selection is derived from the accent colour, not the
    ' main colour.
    p_obj.Grid_PC_BackColor_1 = System.Drawing.Color.Transparent
    p_obj.Grid_PC_BackColor_2 = System.Drawing.Color.Transparent
    p_obj.Grid_PC_ColHeaderBackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Grid_PC_ColHeaderBackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Grid_PC_ColHeaderForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Grid_PC_RowBackColor = System.Drawing.Color.Transparent
    p_obj.Grid_PC_RowForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Grid_PC_RowBorderColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Grid_PC_CellBorderColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Grid_PC_RowSelectedBackColor_1 = System.Drawing.Color.Transparent
    p_obj.Grid_PC_RowSelectedBackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Grid_PC_RowSelectedForeColor = inObj.var_Color_Label_ADD
    p_obj.Grid_PC_AddRowSelectedBackColor_1 = System.Drawing.Color.Transparent
    p_obj.Grid_PC_AddRowSelectedBackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Grid_PC_AddRowSelectedForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ADD, 1)
    p_obj.Grid_PC_CellSelectedBackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ADD, 5)
    p_obj.Grid_PC_CellSelectedBackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Label_ADD, 1)
    p_obj.Grid_PC_CellSelectedForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Label_ADD, 5)
    p_obj.Grid_PC_Scroolbar_ForeColor = inObj.var_Color_Full_MAIN

    ' The standard button uses the main colour and darker-2 with lighter-4 text in its normal
    ' state. Pressed, it uses darker-1 and lighter-3 with darker-5 text, so pressing swaps which
    ' helper supplies the text colour.
    p_obj.Btn_BackColor_1 = inObj.var_Color_Full_MAIN
    p_obj.Btn_BackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Btn_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Btn_BackColorPressed_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_BackColorPressed_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Btn_ForeColorPressed = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)

    ' The MainDjelatnik button mixes both bases. Its normal back colours come from the main
    ' colour, while its text and all pressed colours come from the accent colour.
    p_obj.Btn_MainDjelatnik_BackColor_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_MainDjelatnik_BackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_MainDjelatnik_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ADD, 1)
    p_obj.Btn_MainDjelatnik_BackColorPressed_1 = mod_color_get_Color_DARKER(inObj.var_Color_Label_ADD, 2)
    p_obj.Btn_MainDjelatnik_BackColorPressed_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ADD, 2)
    p_obj.Btn_MainDjelatnik_ForeColorPressed = mod_color_get_Color_DARKER(inObj.var_Color_Label_ADD, 5)

    ' Touch group buttons take their normal background from the main colour with darker steps 1
    ' and 4. The active state uses the accent colour with lighter steps 1 and 3 and darker-5 text.
    p_obj.TouchArtikli_Panel_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.TouchGrupa_Btn_BackColor_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.TouchGrupa_Btn_BackColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.TouchGrupa_Btn_ForeColor = inObj.var_Color_Label_ADD
    p_obj.TouchGrupa_Btn_BackColorActive_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ADD, 1)
    p_obj.TouchGrupa_Btn_BackColorActive_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ADD, 3)
    p_obj.TouchGrupa_Btn_ForeColorActive = mod_color_get_Color_DARKER(inObj.var_Color_Label_ADD, 5)

    ' Btn_Artikli reads only var_Color_Button_ARTIKLI. Its normal state is lighter 5 then 1 with
    ' darker-5 text. Its pressed state is the unchanged colour then darker 5, with lighter-5 text.
    ' Btn_VK_uc below follows the same six-value shape from the LOGIN colour, except that its
    ' pressed _2 uses step 4.
    p_obj.Btn_Artikli_BackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_ARTIKLI, 5)
    p_obj.Btn_Artikli_BackColor_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_ARTIKLI, 1)
    p_obj.Btn_Artikli_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Button_ARTIKLI, 5)
    p_obj.Btn_Artikli_BackColorPressed_1 = inObj.var_Color_Button_ARTIKLI
    p_obj.Btn_Artikli_BackColorPressed_2 = mod_color_get_Color_DARKER(inObj.var_Color_Button_ARTIKLI, 5)
    p_obj.Btn_Artikli_ForeColorPressed = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_ARTIKLI, 5)

    ' The Panel_Iznosi pair runs from lighter-5 to the unchanged main colour. Its three text
    ' colours use darker steps 5, 1 and 3.
    p_obj.Panel_Iznosi_BackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Panel_Iznosi_BackColor_2 = inObj.var_Color_Full_MAIN
    p_obj.Panel_Iznosi_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Panel_Iznosi_ForeColor_Static = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Panel_Iznosi_ForeColor_Discount = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 3)

    ' Panel_Bottom_ForeColor_Static is the unchanged main colour, the same value used for
    ' Btn_BackColor_1, the grid scrollbars and the toolbar hot-track and icon area.
    p_obj.Panel_Bottom_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Panel_Bottom_ForeColor_Static = inObj.var_Color_Full_MAIN
    p_obj.Panel_Bottom_ForeColor_PleaseWait = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 4)

    p_obj.TextBox_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.TextBox_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)

    p_obj.AdminGroupBoxes_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)

    ' Admin buttons have five states: normal, pressed, disabled, got-focus and got-focus-disabled.
    ' Only the got-focus-disabled state is derived from the error colour. Because every palette
    ' sets that colour to Red, those three values are the same for every skin index.
    p_obj.Btn_Admin_BackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_Admin_BackColor_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_Admin_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_Admin_BackColorPressed_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_Admin_BackColorPressed_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Btn_Admin_ForeColorPressed = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_Admin_BackColorDisabled_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_Admin_BackColorDisabled_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Btn_Admin_ForeColorDisabled = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_Admin_BackColorGotFocus_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Btn_Admin_BackColorGotFocus_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_Admin_ForeColorGotFocus = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_Admin_BackColorGotFocusDisabled_1 = mod_color_get_Color_DARKER(inObj.var_Color_Label_ERROR, 2)
    p_obj.Btn_Admin_BackColorGotFocusDisabled_2 = mod_color_get_Color_DARKER(inObj.var_Color_Label_ERROR, 4)
    p_obj.Btn_Admin_ForeColorGotFocusDisabled = inObj.var_Color_Label_ERROR

    ' The toolbar background shares darker-2 with Grid_Color and Btn_BackColor_2. Its text matches
    ' Btn_ForeColor at lighter-4.
    p_obj.Toolbar_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Toolbar_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Toolbar_HotTrack_BackColor = inObj.var_Color_Full_MAIN
    p_obj.Toolbar_HotTrack_BackColor2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Toolbar_HotTrack_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Toolbar_IconArea_BackColor = inObj.var_Color_Full_MAIN

    ' The Btn_VK_uc colours depend only on the LOGIN colour, so with palettes 1 to 4 all six are
    ' identical. Only index 5 produces different values.
    p_obj.Btn_VK_uc_BackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_LOGIN, 5)
    p_obj.Btn_VK_uc_BackColor_2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_LOGIN, 1)
    p_obj.Btn_VK_uc_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Button_LOGIN, 5)
    p_obj.Btn_VK_uc_BackColorPressed_1 = inObj.var_Color_Button_LOGIN
    p_obj.Btn_VK_uc_BackColorPressed_2 = mod_color_get_Color_DARKER(inObj.var_Color_Button_LOGIN, 4)
    p_obj.Btn_VK_uc_ForeColorPressed = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_LOGIN, 5)

    Return p_obj

  End Function


  'VK var.bFORMS ------------------------------------------------
  Private Function GetSkin_API_Forms(ByVal inObj As cls_skins_CONFIG) As cls_skins_FORMS

    ' Builds the form skin the same way GetSkin_API_UC_Main builds the user-control one. It only
    ' reads the palette, and each property is a palette colour or a single helper call with a step
    ' from 1 to 5; unlike the user-control builder, it never uses Transparent. DARKER(main, 4) is
    ' the shared dark background for the form, rich text, unfocused text box, progress bar, both
    ' message boxes, VK form, disabled calendar, selection-grid rows and chart.
    Dim p_obj As New cls_skins_FORMS

    p_obj.Form_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Form_ForeColor_Main = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Form_ForeColor_Headline = inObj.var_Color_Full_MAIN

    ' Sort-by and list-count text share lighter-1, the same value as unfocused text-box text and
    ' lost-focus button text.
    p_obj.Form_ForeColor_SortBy = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Form_ForeColor_ListCount = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)

    p_obj.Form_ForeColor_Static = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Form_ForeColor_Static2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Form_ForeColor_Error = inObj.var_Color_Label_ERROR
    p_obj.Form_ForeColor_OK = inObj.var_Color_Label_OK
    p_obj.Form_ForeColor_Description = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)

    p_obj.Foptions_ForeColor = inObj.var_Color_Label_ADD
    p_obj.RText_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.RText_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.RText_ForeColor_Selected = inObj.var_Color_Full_MAIN
    ' A focused text box gets a lighter-4 background with darker-5 text. An unfocused one gets a
    ' darker-4 background with lighter-1 text, so focus swaps which helper supplies background and
    ' text.
    p_obj.TextBoxGotFocus_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 4)
    p_obj.TextBoxGotFocus_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.TextBoxLostFocus_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.TextBoxLostFocus_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)

    p_obj.Form_ProgressBar_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Form_ProgressBar_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Form_ProgressBar_Fill_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Form_ProgressBar_Fill_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Form_ProgressBar_Fill_BackColor2 = inObj.var_Color_Full_MAIN

    ' Message boxes use the accent colour for info text and the error colour for error text. The
    ' timer variant adds second colours: darker-2 of the error colour, and the unchanged main
    ' colour for info.
    p_obj.MsgBox_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.MsgBox_Info_ForeColor = inObj.var_Color_Label_ADD
    p_obj.MsgBox_Error_ForeColor = inObj.var_Color_Label_ERROR

    p_obj.MsgBox_Timer_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.MsgBox_Timer_Error_ForeColor_1 = inObj.var_Color_Label_ERROR
    p_obj.MsgBox_Timer_Error_ForeColor_2 = mod_color_get_Color_DARKER(inObj.var_Color_Label_ERROR, 2)
    p_obj.MsgBox_Timer_Info_ForeColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.MsgBox_Timer_Info_ForeColor_2 = inObj.var_Color_Full_MAIN

    p_obj.Print_POS_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Print_POS_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)

    ' Form buttons take their normal and pressed colours from var_Color_Button_FORMS, with
    ' Btn_BackColorPressed_1 equal to Btn_BackColor_2. The lost-focus state switches to the main
    ' colour, so unfocused buttons follow the main palette rather than FORMS.
    p_obj.Btn_BackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_FORMS, 3)
    p_obj.Btn_BackColor_2 = inObj.var_Color_Button_FORMS
    p_obj.Btn_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Button_FORMS, 5)
    p_obj.Btn_BackColorPressed_1 = inObj.var_Color_Button_FORMS
    p_obj.Btn_BackColorPressed_2 = mod_color_get_Color_DARKER(inObj.var_Color_Button_FORMS, 3)
    p_obj.Btn_ForeColorPressed = mod_color_get_Color_LIGHTER(inObj.var_Color_Button_FORMS, 5)
    p_obj.Btn_BackColorLostFocus_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Btn_BackColorLostFocus_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_ForeColorLostFocus = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)

    ' The VK form keys are derived from the main colour. They are unrelated to the LOGIN-based
    ' Btn_VK_uc colours of the user-control skin.
    p_obj.Form_VK_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Btn_VK_TextBox_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_VK_TextBox_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_VK_Label_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_VK_BackColor_1 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_VK_BackColor_2 = inObj.var_Color_Full_MAIN
    p_obj.Btn_VK_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Btn_VK_BackColorPressed_1 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Btn_VK_BackColorPressed_2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Btn_VK_ForeColorPressed = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)

    ' The selected calendar day mixes bases, with a background of darker-2 of the accent colour
    ' and text of lighter-5 of the main colour. Changing the accent alone therefore changes the
    ' cell's background but not its text.
    p_obj.Calendar_Main_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Calendar_Main_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Calendar_Header_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Calendar_Header_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Calendar_Header_ForeColor = inObj.var_Color_Label_ADD
    p_obj.Calendar_Header_Button_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Calendar_Header_Button_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Calendar_DaysWeeks_Header_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Calendar_Days_Main_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Calendar_Days_Inactive_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Calendar_Days_Selected_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Label_ADD, 2)
    p_obj.Calendar_Days_Selected_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Calendar_Disabled_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Calendar_Disabled_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 2)

    ' Normal, error and OK rows in the selection grid share a darker-4 background and differ only
    ' in text colour: lighter-3 of main, the error colour and the OK colour.
    p_obj.Frm_Sel_GridView_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_RowBorderColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Frm_Sel_GridView_ColHeader_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Frm_Sel_GridView_ColHeader_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_ColHeader_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Frm_Sel_GridView_Row_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Frm_Sel_GridView_Row_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_Row_Error_ForeColor = inObj.var_Color_Label_ERROR
    p_obj.Frm_Sel_GridView_Row_Error_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_Row_OK_ForeColor = inObj.var_Color_Label_OK
    p_obj.Frm_Sel_GridView_Row_OK_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)

    ' Selected error and OK rows use their status colour unchanged as the first background and
    ' darker-2 of it as the second. Error text is lighter-4 of the error colour, but OK text is
    ' lighter-4 of the main colour.
    p_obj.Frm_Sel_GridView_SelRow_BackColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Frm_Sel_GridView_SelRow_BackColor2 = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Frm_Sel_GridView_SelRow_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Frm_Sel_GridView_SelRowOK_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_SelRowOK_BackColor = inObj.var_Color_Label_OK
    p_obj.Frm_Sel_GridView_SelRowOK_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Label_OK, 2)
    p_obj.Frm_Sel_GridView_SelRowError_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Label_ERROR, 4)
    p_obj.Frm_Sel_GridView_SelRowError_BackColor = inObj.var_Color_Label_ERROR
    p_obj.Frm_Sel_GridView_SelRowError_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Label_ERROR, 2)

    p_obj.Frm_Sel_GridView_ScroolBar_ForeColor = inObj.var_Color_Full_MAIN

    ' Band1 reuses the main grid's header pair (darker 5 then 4) and row border (darker-1). Its
    ' header text is darker-1, where the main grid header text is lighter-1.
    p_obj.Frm_Sel_GridView_Band1_RowBorderColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Frm_Sel_GridView_Band1_ColHeader_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Frm_Sel_GridView_Band1_ColHeader_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_Band1_ColHeader_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Frm_Sel_GridView_Band1_Row_ForeColor = inObj.var_Color_Full_MAIN
    p_obj.Frm_Sel_GridView_Band1_Row_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Frm_Sel_GridView_Band1_SelRow_ForeColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Frm_Sel_GridView_Band1_SelRow_BackColor = inObj.var_Color_Full_MAIN
    p_obj.Frm_Sel_GridView_Band1_SelRow_BackColor2 = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)

    ' The chart fill runs from lighter-3 to darker-1 of the main colour. Grid lines and the legend
    ' border use the main colour unchanged, and the legend has a darker-3 background with darker-5
    ' labels.
    p_obj.Chart_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 4)
    p_obj.Chart_CharText_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Chart_AsixLabels_ForeColor = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 2)
    p_obj.Chart_Color_Begin = mod_color_get_Color_LIGHTER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Chart_Color_End = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 1)
    p_obj.Chart_GridLines_Color = inObj.var_Color_Full_MAIN
    p_obj.Chart_Legend_BackColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 3)
    p_obj.Chart_Legend_LabelColor = mod_color_get_Color_DARKER(inObj.var_Color_Full_MAIN, 5)
    p_obj.Chart_Legend_BorderColor = inObj.var_Color_Full_MAIN

    Return p_obj

  End Function

End Module
